' Draws five histograms of the non-excluded readings in _MeasureResult onto gr, laid out as a
' three-by-two grid of panels over the iX by iY area: SYS, DIA and MAP on the top row, PR and DP
' on the bottom row. Window A, given as a start string and a length in hours, is always used; when
' nAnalyzeMode is 1, window P is parsed as well and its histograms are overlaid with a hatched
' pen. For each window, the mean and sample standard deviation of every field are printed above
' the matching panel. Each value is then sorted into one of 50 equal bins across the
' _GraphDrawInfo value range, and each non-empty bin is drawn as a horizontal bar whose length is
' that bin's percentage of the window's binned readings. Any exception is reported in a message
' box, and the pens, brush, format and fonts are disposed in Finally.
Option Strict Off
Option Explicit On

Imports System.Globalization
Partial Public Class clsGraphManager
	'グラフ作成に必要な各余白領域の定義
	
	'グラフ出力に必要な情報、及び、測定結果から計算されたデータの構造定義
	
	'ヒストグラムグラフ描画ルーチン（紙、及び、画面）
	Private Sub DataGraph_Histgrams(ByVal iX As Integer, ByVal iY As Integer, Optional ByVal nAnalyzeMode As Integer = 0, Optional ByVal sStartA As String = "", Optional ByVal sStartP As String = "", Optional ByVal nPeriodA As Integer = 0, Optional ByVal nPeriodP As Integer = 0)
		' sStartA and sStartP must match the modMain.ChgDateFormatNo pattern followed by "
		' HH:mm:ss". Otherwise ParseExact throws (the default empty string included), and the
		' Catch reports it before anything is drawn.
		Dim i As Integer, buf As String
        Dim j As Integer
        Dim dtFromA As DateTime
        Dim dtToA As DateTime
        Dim dtFromP As DateTime
        Dim dtToP As DateTime
        Dim reA As Integer
		Dim FontDef As New System.Drawing.Font("Microsoft Sans Serif", 9)
		' FontDefS, the 7-point font, is used for every mean and deviation label.
		Dim FontDefS As New System.Drawing.Font("Microsoft Sans Serif", 7)
		' These accumulators are filled for window A, printed, zeroed, and then reused for window
		' P.
		Dim sAve_SYS, sAve_MAP, sAve_PR, sAve_DIA As Single
		Dim sSd_SYS, sSd_MAP, sSd_PR, sSd_DIA As Single
        ' reDP and sdmDP hold the running DP total and then the DP mean for the current window.
        Dim reDP As Single
        Dim sSd_DP As Single
		Dim sdmDP As Single
		Dim objbrush As System.Drawing.Drawing2D.HatchBrush
		Dim xs As Integer					'罫線の移動量（X方向）
		Dim ys As Integer					'罫線の移動量（Y方向）
		Dim yTo As Integer					'罫線終点Y座標
		Dim iBarSpace As Single		 	'棒グラフの棒同士の間隔
        Dim iLength As Integer
        Dim iHeight As Integer
        ' Per-bin counts for window A, one element for each of the 50 bins (index 0 to 49).
        Dim iCountS(49) As Integer
        Dim iCountD(49) As Integer
        Dim iCountM(49) As Integer
        Dim iCountP(49) As Integer
        Dim iCountDP(49) As Integer

        ' Per-field totals of window A readings that landed in some bin. A reading outside the
        ' axis range is not counted, so these can be smaller than reA; they are the divisors for
        ' the bar percentages.
        Dim iNs As Integer
        Dim iNd As Integer
        Dim iNm As Integer
		Dim iNp As Integer
		Dim iNdp As Integer

        ' The same bin counts and totals for window P. They stay zero unless nAnalyzeMode is 1.
        Dim iCountS2(49) As Integer
        Dim iCountD2(49) As Integer
        Dim iCountM2(49) As Integer
        Dim iCountP2(49) As Integer
        Dim iCountDP2_2(49) As Integer
        Dim iNs2 As Integer
        Dim iNd2 As Integer
        Dim iNm2 As Integer
        Dim iNp2 As Integer
        Dim iNdp2 As Integer
        Dim X1 As Integer
        Dim Y1 As Integer
        Dim x2 As Integer
        Dim Y2 As Integer
        ' The sums are Long so that adding many integer readings cannot overflow an Integer.
        Dim iSumS As Long
        Dim iSumD As Long
        Dim iSumM As Long
        Dim iSumP As Long
        Dim strFormat As New System.Drawing.StringFormat
        ' The pens start as Nothing so that Finally can tell whether they were created before an
        ' exception.
        Dim penBar As System.Drawing.Pen = Nothing
        Dim penHatch As System.Drawing.Pen = Nothing

        ' The brush is created before Try, so Finally can always dispose it.
        objbrush = New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.DarkDownwardDiagonal, Color.Salmon, Color.Transparent)

        Try

            ' Builds a culture name of the form "lang" or "lang-area" from modMain, used to parse
            ' the start strings.
            buf = modMain.sLang & IIf(modMain.sArea <> "", "-" & modMain.sArea, "")
            Dim cs As New System.Globalization.CultureInfo(buf, True)

            dtFromA = DateTime.ParseExact(sStartA, modMain.ChgDateFormatNo(sLang, sArea) & " HH:mm:ss", cs, DateTimeStyles.NoCurrentDateDefault)
            ' Window A is the half-open interval [start, start + nPeriodA hours). For example, a
            ' 08:00 start with nPeriodA = 24 includes readings up to but not including 08:00 the
            ' next day.
            dtToA = DateAdd(DateInterval.Hour, nPeriodA, dtFromA)

            ' When nAnalyzeMode is not 1, dtFromP and dtToP keep the DateTime default. The P test
            ' (default <= d And d < default) then never holds, so every P count stays zero and no
            ' P label is drawn.
            If nAnalyzeMode = 1 Then
                dtFromP = DateTime.ParseExact(sStartP, modMain.ChgDateFormatNo(sLang, sArea) & " HH:mm:ss", cs, DateTimeStyles.NoCurrentDateDefault)
                dtToP = DateAdd(DateInterval.Hour, nPeriodP, dtFromP)
            End If

            ' yTo is used only as the number of bins, 50. This matches the 0 to 49 array index and
            ' the divisor in the bar height.
            yTo = 50
            ' xs and ys are the width and height of one grid cell. Panel column i starts at xs *
            ' i, and the second row is offset by ys.
            xs = Fix(iX / 3)
            ys = Fix(iY / 2)

            iLength = Fix(iX / 3) - (Margin_Left + Margin_Right)        'グラフを描画する領域の幅（X方向）
            iHeight = Fix(iY / 2) - (Margin_Top + Margin_Bottom)      'グラフを描画する領域の幅（Y方向）

			' The first pass over all readings counts and sums window A's non-excluded readings
			' for the means.
			For i = LBound(_MeasureResult) To UBound(_MeasureResult)
				If dtFromA <= _MeasureResult(i).dtMeasDate And _MeasureResult(i).dtMeasDate < dtToA Then
					If _MeasureResult(i).bExclude = False Then
						reA = reA + 1
						iSumS = iSumS + _MeasureResult(i).iSYS
						iSumD = iSumD + _MeasureResult(i).iDIA
						iSumM = iSumM + _MeasureResult(i).iMAP
						iSumP = iSumP + _MeasureResult(i).iPR
                        reDP = reDP + _MeasureResult(i).sDP
                    End If
				End If
			Next 
            'μを求める
			If reA <> 0 Then
				' The "/" operator gives a floating result, so the means keep their fractions
				' before being stored as Single.
				sAve_SYS = iSumS / reA
                sAve_DIA = iSumD / reA
                sAve_MAP = iSumM / reA
                sAve_PR = iSumP / reA
                sdmDP = reDP / reA
                ' The second pass adds squared deviations from the means just computed. It must
                ' come after the first pass, because it needs the final means.
                For i = LBound(_MeasureResult) To UBound(_MeasureResult)
                    If _MeasureResult(i).bExclude = False Then
                        If dtFromA <= _MeasureResult(i).dtMeasDate And _MeasureResult(i).dtMeasDate < dtToA Then
                            'σを求める
                            sSd_SYS = sSd_SYS + ((_MeasureResult(i).iSYS - sAve_SYS) ^ 2)
                            sSd_DIA = sSd_DIA + ((_MeasureResult(i).iDIA - sAve_DIA) ^ 2)
                            sSd_MAP = sSd_MAP + ((_MeasureResult(i).iMAP - sAve_MAP) ^ 2)
                            sSd_PR = sSd_PR + ((_MeasureResult(i).iPR - sAve_PR) ^ 2)
                            sSd_DP = sSd_DP + ((_MeasureResult(i).sDP - sdmDP) ^ 2)
                        End If
                    End If
                Next
                '標準偏差を求める
                If reA > 1 Then
                    ' Sample standard deviation, dividing by n - 1. With a single reading, the
                    ' squared deviation is zero, so 0.0 is printed without dividing.
                    sSd_SYS = Math.Sqrt(sSd_SYS / (reA - 1))
                    sSd_DIA = Math.Sqrt(sSd_DIA / (reA - 1))
                    sSd_MAP = Math.Sqrt(sSd_MAP / (reA - 1))
                    sSd_PR = Math.Sqrt(sSd_PR / (reA - 1))
                    sSd_DP = Math.Sqrt(sSd_DP / (reA - 1))
                End If

				'グラフに標準偏差を表示する
                buf = "F:m=" & Format(sAve_SYS, "###0.0") & " s'=" & Format(sSd_SYS, "##0.0")
                ' Each label is centred near the panel: half the plot width from its left edge,
                ' shifted 90 px left, and 15 px above the plot top. The P labels use +14, so the
                ' two sit side by side.
                gr.DrawString(buf, FontDefS, Brushes.DarkBlue, Margin_Left + xs * 0 + Fix(iLength / 2) - 90, Margin_Top - 15, strFormat)
                buf = "F:m=" & Format(sAve_DIA, "###0.0") & " s'=" & Format(sSd_DIA, "##0.0")
                gr.DrawString(buf, FontDefS, Brushes.DarkBlue, Margin_Left + xs * 1 + Fix(iLength / 2) - 90, Margin_Top - 15, strFormat)
                buf = "F:m=" & Format(sAve_MAP, "###0.0") & " s'=" & Format(sSd_MAP, "##0.0")
                gr.DrawString(buf, FontDefS, Brushes.DarkBlue, Margin_Left + xs * 2 + Fix(iLength / 2) - 90, Margin_Top - 15, strFormat)
                buf = "F:m=" & Format(sAve_PR, "###0.0") & " s'=" & Format(sSd_PR, "##0.0")
                gr.DrawString(buf, FontDefS, Brushes.DarkBlue, Margin_Left + xs * 0 + Fix(iLength / 2) - 90, Margin_Top + ys - 15, strFormat)
                ' DP is printed with two decimals, whereas the four integer fields use one.
                buf = "F:m=" & Format(sdmDP, "###0.00") & " s'=" & Format(sSd_DP, "##0.00")
                gr.DrawString(buf, FontDefS, Brushes.DarkBlue, Margin_Left + xs * 1 + Fix(iLength / 2) - 90, Margin_Top + ys - 15, strFormat)

                ' Everything is reset before the P pass; otherwise window A's sums and counts
                ' would leak into P's statistics.
                reA = 0 : iSumS = 0 : iSumD = 0 : iSumM = 0 : iSumP = 0
                reDP = 0
                sAve_SYS = 0 : sAve_DIA = 0 : sAve_MAP = 0 : sAve_PR = 0
                sdmDP = 0
                sSd_SYS = 0 : sSd_DIA = 0 : sSd_MAP = 0 : sSd_PR = 0
                sSd_DP = 0
                ' This P pass sits inside the reA <> 0 test for window A, so P's statistics are
                ' printed only when window A has at least one reading.
                For i = LBound(_MeasureResult) To UBound(_MeasureResult)
                    If dtFromP <= _MeasureResult(i).dtMeasDate And _MeasureResult(i).dtMeasDate < dtToP Then
                        If _MeasureResult(i).bExclude = False Then
                            reA = reA + 1
                            iSumS = iSumS + _MeasureResult(i).iSYS
                            iSumD = iSumD + _MeasureResult(i).iDIA
                            iSumM = iSumM + _MeasureResult(i).iMAP
                            iSumP = iSumP + _MeasureResult(i).iPR
                            reDP = reDP + _MeasureResult(i).sDP
                        End If
                    End If
                Next
                'μを求める
                If reA <> 0 Then
                    ' Same mean, deviation and n - 1 steps as for window A, applied to window P.
                    sAve_SYS = iSumS / reA
                    sAve_DIA = iSumD / reA
                    sAve_MAP = iSumM / reA
                    sAve_PR = iSumP / reA
                    sdmDP = reDP / reA
                    For i = LBound(_MeasureResult) To UBound(_MeasureResult)
                        If dtFromP <= _MeasureResult(i).dtMeasDate And _MeasureResult(i).dtMeasDate < dtToP Then
                            If _MeasureResult(i).bExclude = False Then
                                'σを求める
                                sSd_SYS = sSd_SYS + ((_MeasureResult(i).iSYS - sAve_SYS) ^ 2)
                                sSd_DIA = sSd_DIA + ((_MeasureResult(i).iDIA - sAve_DIA) ^ 2)
                                sSd_MAP = sSd_MAP + ((_MeasureResult(i).iMAP - sAve_MAP) ^ 2)
                                sSd_PR = sSd_PR + ((_MeasureResult(i).iPR - sAve_PR) ^ 2)
                                sSd_DP = sSd_DP + ((_MeasureResult(i).sDP - sdmDP) ^ 2)
                            End If
                        End If
                    Next
                    '標準偏差を求める
                    If reA > 1 Then
                        sSd_SYS = Math.Sqrt(sSd_SYS / (reA - 1))
                        sSd_DIA = Math.Sqrt(sSd_DIA / (reA - 1))
                        sSd_MAP = Math.Sqrt(sSd_MAP / (reA - 1))
                        sSd_PR = Math.Sqrt(sSd_PR / (reA - 1))
                        sSd_DP = Math.Sqrt(sSd_DP / (reA - 1))
                    End If
                    'グラフに標準偏差を表示する
                    buf = "P:m=" & Format(sAve_SYS, "###0.0") & " s'=" & Format(sSd_SYS, "##0.0")
                    ' P labels are drawn in DarkRed to match the hatched overlay bars, while A
                    ' labels use DarkBlue.
                    gr.DrawString(buf, FontDefS, Brushes.DarkRed, Margin_Left + xs * 0 + Fix(iLength / 2) + 14, Margin_Top - 15, strFormat)
                    buf = "P:m=" & Format(sAve_DIA, "###0.0") & " s'=" & Format(sSd_DIA, "##0.0")
                    gr.DrawString(buf, FontDefS, Brushes.DarkRed, Margin_Left + xs * 1 + Fix(iLength / 2) + 14, Margin_Top - 15, strFormat)
                    buf = "P:m=" & Format(sAve_MAP, "###0.0") & " s'=" & Format(sSd_MAP, "##0.0")
                    gr.DrawString(buf, FontDefS, Brushes.DarkRed, Margin_Left + xs * 2 + Fix(iLength / 2) + 14, Margin_Top - 15, strFormat)
                    buf = "P:m=" & Format(sAve_PR, "###0.0") & " s'=" & Format(sSd_PR, "##0.0")
                    gr.DrawString(buf, FontDefS, Brushes.DarkRed, Margin_Left + xs * 0 + Fix(iLength / 2) + 14, Margin_Top + ys - 15, strFormat)
                    buf = "P:m=" & Format(sdmDP, "###0.00") & " s'=" & Format(sSd_DP, "##0.00")
                    gr.DrawString(buf, FontDefS, Brushes.DarkRed, Margin_Left + xs * 1 + Fix(iLength / 2) + 14, Margin_Top + ys - 15, strFormat)

                End If
            End If

            ' The bin is found first, and windows A and P are then tested independently. A reading
            ' inside both windows is therefore counted in both histograms.
            For i = 0 To _MeasureResult.Length - 1
                If _MeasureResult(i).bExclude = False Then
                    For j = 0 To 49
                        ' Bin j covers [Low + w*j, Low + w*(j+1)), where w = (Y1_Max - Y1_Low) /
                        ' 50. For example, with Low 40 and Max 240, w is 4, so a SYS of 121 lands
                        ' in bin 20 (120 ≤ 121 < 124).
                        If _MeasureResult(i).iSYS >= _GraphDrawInfo.Y1_Low + ((_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low) / yTo * j) And _MeasureResult(i).iSYS < _GraphDrawInfo.Y1_Low + ((_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low) / yTo * (j + 1)) Then
                            If dtFromA <= _MeasureResult(i).dtMeasDate And _MeasureResult(i).dtMeasDate < dtToA Then
                                'A-sbpを求める
                                iCountS(j) = iCountS(j) + 1
                                iNs = iNs + 1
                            End If
                            If dtFromP <= _MeasureResult(i).dtMeasDate And _MeasureResult(i).dtMeasDate < dtToP Then
                                'P-sbpを求める
                                iCountS2(j) = iCountS2(j) + 1
                                iNs2 = iNs2 + 1
                            End If
                            ' Bins are disjoint, so the search stops at the first match. A value
                            ' below Y1_Low or at or above Y1_Max matches no bin and is dropped. If
                            ' Max equals Low, every value is dropped.
                            Exit For
                        End If
                    Next
                    ' DIA, MAP and PR use the same Y1 range, so one axis scale serves all four of
                    ' these panels.
                    For j = 0 To 49
                        If _MeasureResult(i).iDIA >= _GraphDrawInfo.Y1_Low + ((_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low) / yTo * j) And _MeasureResult(i).iDIA < _GraphDrawInfo.Y1_Low + ((_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low) / yTo * (j + 1)) Then
                            If dtFromA <= _MeasureResult(i).dtMeasDate And _MeasureResult(i).dtMeasDate < dtToA Then
                                iCountD(j) = iCountD(j) + 1
                                iNd = iNd + 1
                            End If
                            If dtFromP <= _MeasureResult(i).dtMeasDate And _MeasureResult(i).dtMeasDate < dtToP Then
                                iCountD2(j) = iCountD2(j) + 1
                                iNd2 = iNd2 + 1
                            End If
                            Exit For
                        End If
                    Next
                    For j = 0 To 49
                        If _MeasureResult(i).iMAP >= _GraphDrawInfo.Y1_Low + ((_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low) / yTo * j) And _MeasureResult(i).iMAP < _GraphDrawInfo.Y1_Low + ((_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low) / yTo * (j + 1)) Then
                            If dtFromA <= _MeasureResult(i).dtMeasDate And _MeasureResult(i).dtMeasDate < dtToA Then
                                iCountM(j) = iCountM(j) + 1
                                iNm = iNm + 1
                            End If
                            If dtFromP <= _MeasureResult(i).dtMeasDate And _MeasureResult(i).dtMeasDate < dtToP Then
                                iCountM2(j) = iCountM2(j) + 1
                                iNm2 = iNm2 + 1
                            End If
                            Exit For
                        End If
                    Next
                    For j = 0 To 49
                        If _MeasureResult(i).iPR >= _GraphDrawInfo.Y1_Low + ((_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low) / yTo * j) And _MeasureResult(i).iPR < _GraphDrawInfo.Y1_Low + ((_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low) / yTo * (j + 1)) Then
                            If dtFromA <= _MeasureResult(i).dtMeasDate And _MeasureResult(i).dtMeasDate < dtToA Then
                                iCountP(j) = iCountP(j) + 1
                                iNp = iNp + 1
                            End If
                            If dtFromP <= _MeasureResult(i).dtMeasDate And _MeasureResult(i).dtMeasDate < dtToP Then
                                iCountP2(j) = iCountP2(j) + 1
                                iNp2 = iNp2 + 1
                            End If
                            Exit For
                        End If
                    Next
                    For j = 0 To 49
                        ' DP is binned against the separate Y2 range, with the same 50-bin rule.
                        If _MeasureResult(i).sDP >= _GraphDrawInfo.Y2_Low + ((_GraphDrawInfo.Y2_Max - _GraphDrawInfo.Y2_Low) / yTo * j) And _MeasureResult(i).sDP < _GraphDrawInfo.Y2_Low + ((_GraphDrawInfo.Y2_Max - _GraphDrawInfo.Y2_Low) / yTo * (j + 1)) Then
                            If dtFromA <= _MeasureResult(i).dtMeasDate And _MeasureResult(i).dtMeasDate < dtToA Then
                                iCountDP(j) = iCountDP(j) + 1
                                iNdp = iNdp + 1
                            End If
                            If dtFromP <= _MeasureResult(i).dtMeasDate And _MeasureResult(i).dtMeasDate < dtToP Then
                                iCountDP2_2(j) = iCountDP2_2(j) + 1
                                iNdp2 = iNdp2 + 1
                            End If
                            Exit For
                        End If
                    Next
                End If
            Next
            'それぞれのデータに対して、ヒストグラムを求める。
            'それぞれの棒グラフの窓は1定数である。
            iBarSpace = iHeight / 50
            If (iBarSpace <= 0) Then
                iBarSpace = 1
            End If
            penBar = New System.Drawing.Pen(System.Drawing.Color.DarkBlue, iBarSpace)
            ' Window P bars use a salmon hatch over a transparent background, so window A bars
            ' drawn beneath them stay visible.
            penHatch = New System.Drawing.Pen(objbrush, iBarSpace)

            ' Y2 is the bottom edge of the top row's plot area, where bin 0 sits.
            Y2 = Margin_Top + iHeight
            For i = 0 To 2
                ' X1 is the left edge of the plot inside grid column i; every bar starts there.
                X1 = Margin_Left + xs * i

                If i = 0 Then
                    For j = 0 To 49
                        If iCountS(j) > 0 Then
                            ' Each bin index raises the bar by one bin height. DrawLine centres
                            ' the pen width on Y1, so the bar straddles that line.
                            Y1 = Y2 - ((iHeight / 50) * j)                      '左指標の場合
                            ' Bar length maps the bin's percentage onto the X1 range. For example,
                            ' 5 of 20 readings is 25%; with an X range of 0 to 50 and iLength 200,
                            ' x2 = X1 + 100. iNs cannot be zero here, because a non-zero bin
                            ' implies iNs ≥ 1.
                            x2 = X1 + (iLength * (((iCountS(j) / iNs) * 100) - _GraphDrawInfo.X1_Low) / (_GraphDrawInfo.X1_Max - _GraphDrawInfo.X1_Low))
                            gr.DrawLine(penBar, X1, Y1, x2, Y1)
                        End If

                    Next
                    ' The P overlay is drawn after the A bars for the same panel, so the hatch
                    ' lies on top.
                    If nAnalyzeMode = 1 Then
                        For j = 0 To 49
                            If iCountS2(j) > 0 Then
                                Y1 = Y2 - ((iHeight / 50) * j)                                              '左指標の場合
                                x2 = X1 + (iLength * (((iCountS2(j) / iNs2) * 100) - _GraphDrawInfo.X1_Low) / (_GraphDrawInfo.X1_Max - _GraphDrawInfo.X1_Low))
                                gr.DrawLine(penHatch, X1, Y1, x2, Y1)
                            End If
                        Next
                    End If
                ElseIf i = 1 Then
                    For j = 0 To 49
                        If iCountD(j) > 0 Then
                            Y1 = Y2 - ((iHeight / 50) * j)                                              '左指標の場合
                            x2 = X1 + (iLength * (((iCountD(j) / iNd) * 100) - _GraphDrawInfo.X1_Low) / (_GraphDrawInfo.X1_Max - _GraphDrawInfo.X1_Low))
                            gr.DrawLine(penBar, X1, Y1, x2, Y1)
                        End If
                    Next
                    If nAnalyzeMode = 1 Then
                        For j = 0 To 49
                            If iCountD2(j) > 0 Then
                                Y1 = Y2 - ((iHeight / 50) * j)                                              '左指標の場合
                                x2 = X1 + (iLength * (((iCountD2(j) / iNd2) * 100) - _GraphDrawInfo.X1_Low) / (_GraphDrawInfo.X1_Max - _GraphDrawInfo.X1_Low))
                                gr.DrawLine(penHatch, X1, Y1, x2, Y1)
                            End If
                        Next
                    End If
                ElseIf i = 2 Then
                    For j = 0 To 49
                        If iCountM(j) > 0 Then
                            Y1 = Y2 - ((iHeight / 50) * j)                                              '左指標の場合
                            x2 = X1 + (iLength * (((iCountM(j) / iNm) * 100) - _GraphDrawInfo.X1_Low) / (_GraphDrawInfo.X1_Max - _GraphDrawInfo.X1_Low))
                            gr.DrawLine(penBar, X1, Y1, x2, Y1)
                        End If
                    Next
                    If nAnalyzeMode = 1 Then
                        For j = 0 To 49
                            If iCountM2(j) > 0 Then
                                Y1 = Y2 - ((iHeight / 50) * j)                                              '左指標の場合
                                x2 = X1 + (iLength * (((iCountM2(j) / iNm2) * 100) - _GraphDrawInfo.X1_Low) / (_GraphDrawInfo.X1_Max - _GraphDrawInfo.X1_Low))
                                gr.DrawLine(penHatch, X1, Y1, x2, Y1)
                            End If
                        Next
                    End If
                End If
            Next i

            ' The bottom row's baseline is shifted down by one cell height, ys.
            Y2 = Margin_Top + iHeight + ys
            For i = 0 To 1
                X1 = Margin_Left + xs * i

                If i = 0 Then
                    For j = 0 To 49
                        If iCountP(j) > 0 Then
                            Y1 = Y2 - ((iHeight / 50) * j)                                              '左指標の場合
                            ' PR percentages use the same X1 range as the top-row panels.
                            x2 = X1 + (iLength * (((iCountP(j) / iNp) * 100) - _GraphDrawInfo.X1_Low) / (_GraphDrawInfo.X1_Max - _GraphDrawInfo.X1_Low))
                            gr.DrawLine(penBar, X1, Y1, x2, Y1)
                        End If

                    Next
                    If nAnalyzeMode = 1 Then
                        For j = 0 To 49                                                     'グラフ：P
                            If iCountP2(j) > 0 Then
                                Y1 = Y2 - ((iHeight / 50) * j)                                              '左指標の場合
                                x2 = X1 + (iLength * (((iCountP2(j) / iNp2) * 100) - _GraphDrawInfo.X1_Low) / (_GraphDrawInfo.X1_Max - _GraphDrawInfo.X1_Low))
                                gr.DrawLine(penHatch, X1, Y1, x2, Y1)
                            End If

                        Next
                    End If
                ElseIf i = 1 Then
                    For j = 0 To 49
                        If iCountDP(j) > 0 Then
                            Y1 = Y2 - ((iHeight / 50) * j)                                              '左指標の場合
                            ' DP bins came from the Y2 range, but their percentages are still
                            ' scaled against the X1 range.
                            x2 = X1 + (iLength * (((iCountDP(j) / iNdp) * 100) - _GraphDrawInfo.X1_Low) / (_GraphDrawInfo.X1_Max - _GraphDrawInfo.X1_Low))
                            gr.DrawLine(penBar, X1, Y1, x2, Y1)
                        End If

                    Next
                    If nAnalyzeMode = 1 Then
                        For j = 0 To 49
                            If iCountDP2_2(j) > 0 Then
                                Y1 = Y2 - ((iHeight / 50) * j)                                              '左指標の場合
                                x2 = X1 + (iLength * (((iCountDP2_2(j) / iNdp2) * 100) - _GraphDrawInfo.X1_Low) / (_GraphDrawInfo.X1_Max - _GraphDrawInfo.X1_Low))
                                gr.DrawLine(penHatch, X1, Y1, x2, Y1)
                            End If
                        Next
                    End If
                End If
                
            Next i

        Catch ex As Exception
            ' Any failure in parsing, the culture or drawing ends the routine here with a critical
            ' message box, titled from the resource string "C4".
            MsgBox("clsGraphManager:DataGraph_Histgrams:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
        Finally
            ' The pens are checked for Nothing because an exception before their creation leaves
            ' them unset.
            If penBar IsNot Nothing Then penBar.Dispose()
            If penHatch IsNot Nothing Then penHatch.Dispose()
            objbrush.Dispose()
            strFormat.Dispose()
            FontDef.Dispose()
            FontDefS.Dispose()
        End Try

    End Sub
	
End Class
