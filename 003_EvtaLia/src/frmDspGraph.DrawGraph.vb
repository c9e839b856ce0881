' Builds and draws the graph for the current draw mode, and keeps the measurement list in step
' with the point picked on the graph. The main routine fills _GraphData from the vasMeas2 spread
' (Trend) or from _MeasData filtered by ModeKorO, while AveTrend reads _AveData instead. It then
' sets the axis ranges and flags in _DrawInfo, picks the first hit point, and passes everything to
' _GraphMng (and to _GraphMng2 for Correlation), calling GraphDraw_Init before GraphDraw_Data.
' Moving the hit bar fills the value labels and highlights the matching spread row, paging the
' view in blocks of 8 rows. Two one-shot timers handle hover values and the exclude checkbox in
' spread column 9; the checkbox path redraws the graph, writes the flag back to MeasMain/MeasSub,
' and asks the patient form to refresh.
Option Strict Off
Option Explicit On

Imports ControlDB
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmDspGraph
    Inherits System.Windows.Forms.Form
	'==========================================================================================
	'
	'   機　能： グラフにデータを表示する
	'   説　明： ボタンイベントからのデータにより、ポインタ等に渡して表示する
	'
	'   備　考：
	'       nAnalyzeMode:MeasMain.AnalyzeMode（0:全体のみ 1:部分区間あり）
	'
	'==========================================================================================
	Private Sub DispDrawGraph(Optional ByVal nAnalyzeMode As Integer = 0, Optional ByVal sStartA As String = "", Optional ByVal sStartP As String = "", Optional ByVal nPeriodA As Integer = 0, Optional ByVal nPeriodP As Integer = 0, Optional ByVal sRiseTimebuff As String = "", Optional ByVal sBedTimebuff As String = "")

		Dim nCnt As Integer
		Dim sDateFormat As String
		Dim ciProvider As System.Globalization.CultureInfo
		Dim TempHour As DateTime

		' Culture name is sLang plus "-" and sArea when an area is set: sLang "en" with sArea "US"
		' gives "en-US", and an empty sArea gives just "en".
		sDateFormat = sLang & IIf(sArea <> "", "-" & sArea, "")
		ciProvider = New System.Globalization.CultureInfo(sDateFormat, True)

		Try
			'----- データバッファをクリア -----

			Me._GraphData = Nothing


			' AveTrend draws from _AveData, so in that mode _GraphData stays Nothing after the
			' clear above.
			If Me.lnDrawMode <> ClsGraphManager.GraphDrawMode.AveTrend Then

				'************************************************************************************
				'  通常の場合　-----------------------------------------------------------------------
				'************************************************************************************
				If Me.lnDrawMode = clsGraphManager.GraphDrawMode.Trend Then

					'----- Trendグラフのデータ格納 -----
					If vasMeas2.ActiveSheet.RowCount > 0 Then		' データがある場合
						' Spread row n becomes _GraphData(n), one ReDim Preserve per row, so later
						' hit-point indexes line up with spread rows.
						For nCnt = 0 To vasMeas2.ActiveSheet.RowCount - 1
							ReDim Preserve Me._GraphData(nCnt)
							With vasMeas2
								' Column 0 must match the ChgDateFormatNo pattern plus " HH:mm"; a
								' mismatch throws, and the Catch at the end abandons the whole
								' draw.
								Me._GraphData(nCnt).dtMeasDate = DateTime.ParseExact(.ActiveSheet.GetText(nCnt, 0), ChgDateFormatNo(sLang, sArea) & " HH:mm", ciProvider, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
								' Val gives 0 for non-numeric text, and "###0" rounds away the
								' fraction, e.g. "123.6" becomes "124".
								Me._GraphData(nCnt).iSYS = Format(Val(.ActiveSheet.GetText(nCnt, 1)), "###0")
								Me._GraphData(nCnt).iDIA = Format(Val(.ActiveSheet.GetText(nCnt, 2)), "###0")
								Me._GraphData(nCnt).iMAP = Format(Val(.ActiveSheet.GetText(nCnt, 3)), "###0")
								Me._GraphData(nCnt).iPR = Format(Val(.ActiveSheet.GetText(nCnt, 4)), "###0")
								' DP keeps one decimal, e.g. 12.34 is stored as "12.3".
								Me._GraphData(nCnt).sDP = Format(Val(.ActiveSheet.GetText(nCnt, 5)), "##0.0")
								' Column 9 is the exclude checkbox; its value counts as excluded
								' whether it comes back as True or as 1.
								Me._GraphData(nCnt).bExclude = IIf(.ActiveSheet.GetValue(nCnt, 9) = True Or .ActiveSheet.GetValue(nCnt, 9) = 1, True, False)
							End With
						Next nCnt
					End If

				Else
					' Every mode other than Trend and AveTrend takes its rows from _MeasData.
					If Not Me._MeasData Is Nothing AndAlso Me._MeasData.Length > 0 Then

						'----- Trendグラフ以外のデータ格納 -----
						For nCnt = 0 To Me._MeasData.Length - 1

							' ModeKorO picks which rows are copied and the flag passed with them.
							' 1 keeps KorO 2 or 3 with True. 3 keeps KorO 1 or 3 with False. 2
							' keeps KorO 2 or 3 with True and KorO 1 with False. 4 keeps KorO 1 or
							' 3 with False and KorO 2 with True. Any other ModeKorO copies
							' nothing, leaving _GraphData Nothing.
							Select Case Me._GraphStdVal.ModeKorO
								Case 1
									If Me._MeasData(nCnt).KorO <> 2 And Me._MeasData(nCnt).KorO <> 3 Then
										GoTo NextnCnt
									End If
									Call CopyRowMeasToGraph(True, Me._GraphData, Me._MeasData(nCnt))
								Case 3
									If Me._MeasData(nCnt).KorO <> 1 And Me._MeasData(nCnt).KorO <> 3 Then
										GoTo NextnCnt
									End If
									Call CopyRowMeasToGraph(False, Me._GraphData, Me._MeasData(nCnt))
								Case 2
									If (Me._MeasData(nCnt).KorO = 2 Or Me._MeasData(nCnt).KorO = 3) Then
										Call CopyRowMeasToGraph(True, Me._GraphData, Me._MeasData(nCnt))
									ElseIf Me._MeasData(nCnt).KorO = 1 Then
										Call CopyRowMeasToGraph(False, Me._GraphData, Me._MeasData(nCnt))
									Else
										GoTo NextnCnt
									End If
								Case 4
									If (Me._MeasData(nCnt).KorO = 1 Or Me._MeasData(nCnt).KorO = 3) Then
										Call CopyRowMeasToGraph(False, Me._GraphData, Me._MeasData(nCnt))
									ElseIf Me._MeasData(nCnt).KorO = 2 Then
										Call CopyRowMeasToGraph(True, Me._GraphData, Me._MeasData(nCnt))
									End If
								Case Else
									GoTo NextnCnt
							End Select

' Jump target that skips a row without copying it.
NextnCnt:
						Next nCnt
					End If
				End If
			End If

			'**********************************************************************************
			'  データをセットする処理 ---------------------------------------------------------
			'**********************************************************************************
			'   Trendではデータが何も取得できないときがあるから最大最小はグラフ幅に合わせること
			'===================================================================================
			Select Case Me.lnDrawMode
				' The X axis starts at the hour of the first row, or at 0 when the spread was
				' empty. The axis end and the Y ranges come from the combo selections.
				Case clsGraphManager.GraphDrawMode.Trend

					'----- トレンドグラフ -----
					Me._DrawInfo.DrawMode = clsGraphManager.GraphDrawMode.Trend
					If Not Me._GraphData Is Nothing AndAlso Me._GraphData.Length > 0 Then
						Me._DrawInfo.X1_Low = Me._GraphData(0).dtMeasDate.Hour
					Else
						Me._DrawInfo.X1_Low = 0
					End If
					Me._DrawInfo.X1_Max = Me.DpTm(Me.cmbX1.SelectedIndex)

					Me._DrawInfo.Y1_Low = Me.BPLo(Me.cmbY1L.SelectedIndex)
					Me._DrawInfo.Y1_Max = Me.BPHi(Me.cmbY1H.SelectedIndex)
					Me._DrawInfo.Y2_Low = Me.DPLo(Me.cmbY2L.SelectedIndex)
					Me._DrawInfo.Y2_Max = Me.DPHi(Me.cmbY2H.SelectedIndex)

					' グラフ・表示ON/OFF情報
					Me._DrawInfo.SelectData = Nothing
					' SelectData slots 0..4 are SYS, DIA, MAP, pulse and DP; Move_HitBar reads
					' them in this same order.
					ReDim Me._DrawInfo.SelectData(4)
					Me._DrawInfo.SelectData(0) = Me.chkSYS.Checked
					Me._DrawInfo.SelectData(1) = Me.chkDIA.Checked
					Me._DrawInfo.SelectData(2) = Me.chkMAP.Checked
					Me._DrawInfo.SelectData(3) = Me.chkPulse.Checked
					Me._DrawInfo.SelectData(4) = Me.chkDP.Checked

					Me._DrawInfo.ExceptionFlag = Me.chkException.Checked

					' The eight HBI thresholds are copied in a fixed order, and the same order is
					' repeated for AveTrend and HBIAnalysis.
					ReDim Me._DrawInfo.HBISetting(7)
					Me._DrawInfo.HBISetting(0) = Me._GraphStdVal.HpAIS
					Me._DrawInfo.HBISetting(1) = Me._GraphStdVal.HpAID
					Me._DrawInfo.HBISetting(2) = Me._GraphStdVal.HpSIS
					Me._DrawInfo.HBISetting(3) = Me._GraphStdVal.HpSID
					Me._DrawInfo.HBISetting(4) = Me._GraphStdVal.HoAIS
					Me._DrawInfo.HBISetting(5) = Me._GraphStdVal.HoAID
					Me._DrawInfo.HBISetting(6) = Me._GraphStdVal.HoSIS
					Me._DrawInfo.HBISetting(7) = Me._GraphStdVal.HoSID

				Case clsGraphManager.GraphDrawMode.AveTrend

					'----- Average Trend Graph -----
					Me._DrawInfo.DrawMode = ClsGraphManager.GraphDrawMode.AveTrend

					If Not Me._AveData Is Nothing AndAlso Me._AveData.Length > 0 Then
						' The AveTrend X axis starts at iTime of the first average row, or at 0
						' when there are none.
						Me._DrawInfo.X1_Low = Me._AveData(0).iTime    ' iTimeは時刻
					Else
						Me._DrawInfo.X1_Low = 0
					End If
					Me._DrawInfo.X1_Max = Me.DpTm(Me.cmbX1.SelectedIndex)

					Me._DrawInfo.Y1_Low = Me.BPLo(Me.cmbY1L.SelectedIndex)
					Me._DrawInfo.Y1_Max = Me.BPHi(Me.cmbY1H.SelectedIndex)
					Me._DrawInfo.Y2_Low = Me.DPLo(Me.cmbY2L.SelectedIndex)
					Me._DrawInfo.Y2_Max = Me.DPHi(Me.cmbY2H.SelectedIndex)

					' グラフ・表示ON/OFF情報
					Me._DrawInfo.SelectData = Nothing
					ReDim Me._DrawInfo.SelectData(4)
					Me._DrawInfo.SelectData(0) = Me.chkSYS.Checked
					Me._DrawInfo.SelectData(1) = Me.chkDIA.Checked
					Me._DrawInfo.SelectData(2) = Me.chkMAP.Checked
					Me._DrawInfo.SelectData(3) = Me.chkPulse.Checked
					Me._DrawInfo.SelectData(4) = Me.chkDP.Checked

					Me._DrawInfo.ExceptionFlag = Me.chkException.Checked

					ReDim Me._DrawInfo.HBISetting(7)
					Me._DrawInfo.HBISetting(0) = Me._GraphStdVal.HpAIS
					Me._DrawInfo.HBISetting(1) = Me._GraphStdVal.HpAID
					Me._DrawInfo.HBISetting(2) = Me._GraphStdVal.HpSIS
					Me._DrawInfo.HBISetting(3) = Me._GraphStdVal.HpSID
					Me._DrawInfo.HBISetting(4) = Me._GraphStdVal.HoAIS
					Me._DrawInfo.HBISetting(5) = Me._GraphStdVal.HoAID
					Me._DrawInfo.HBISetting(6) = Me._GraphStdVal.HoSIS
					Me._DrawInfo.HBISetting(7) = Me._GraphStdVal.HoSID

				Case clsGraphManager.GraphDrawMode.Correlation

					'----- 相関グラフ -----
					Me._DrawInfo.DrawMode = clsGraphManager.GraphDrawMode.Correlation

					' The stored BpLo/BpHi/PulLo/PulHi settings are 1-based, hence the -1: BpLo =
					' 1 selects BPLo(0). X1 and Y1 share the blood-pressure range, and X2 uses the
					' pulse range.
					Me._DrawInfo.X1_Low = Me.BPLo(Me._GraphStdVal.BpLo - 1)
					Me._DrawInfo.X1_Max = Me.BPHi(Me._GraphStdVal.BpHi - 1)

					Me._DrawInfo.X2_Low = Me.PRLo(Me._GraphStdVal.PulLo - 1)
					Me._DrawInfo.X2_Max = Me.PRHi(Me._GraphStdVal.PulHi - 1)

					Me._DrawInfo.Y1_Low = Me.BPLo(Me._GraphStdVal.BpLo - 1)
					Me._DrawInfo.Y1_Max = Me.BPHi(Me._GraphStdVal.BpHi - 1)

				Case clsGraphManager.GraphDrawMode.HistGrams

					'----- ヒストグラム -----
					Me._DrawInfo.DrawMode = clsGraphManager.GraphDrawMode.HistGrams

					' The histogram X axis is a fixed 0–100 percentage. The Y ranges span the full
					' BP and DP tables rather than the combo choices.
					Me._DrawInfo.X1_Low = 0
					Me._DrawInfo.X1_Max = 100    'バーの割合(固定)

					' スケール(縦：血圧)
					Me._DrawInfo.Y1_Low = Me.BPLo(LBound(Me.BPLo))
					Me._DrawInfo.Y1_Max = Me.BPHi(UBound(Me.BPHi))
					' スケール(縦：脈拍)
					Me._DrawInfo.Y2_Low = Me.DPLo(LBound(Me.DPLo))
					Me._DrawInfo.Y2_Max = Me.DPHi(UBound(Me.DPHi))

				Case clsGraphManager.GraphDrawMode.CircadianRhythm

					'----- サーカディアンリズム -----
					Me._DrawInfo.DrawMode = clsGraphManager.GraphDrawMode.CircadianRhythm

					If Not Me._GraphData Is Nothing AndAlso Me._GraphData.Length > 0 Then
						' With no part start, the axis begins at the first row's hour. Otherwise
						' it uses the hour of sStartA parsed with seconds, e.g. a time part of
						' "07:30:00" gives 7.
						If sStartP = "" Then
							Me._DrawInfo.X1_Low = Me._GraphData(0).dtMeasDate.Hour
						Else
							TempHour = DateTime.ParseExact(sStartA, ChgDateFormatNo(sLang, sArea) & " HH:mm:ss", ciProvider, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
							Me._DrawInfo.X1_Low = TempHour.Hour
						End If
					Else
						Me._DrawInfo.X1_Low = 0
					End If
					' The X span is fixed at DpTm(1) here, not taken from cmbX1.
					Me._DrawInfo.X1_Max = Me.DpTm(1)

					'----- 2006/11/13 disp bp level -----
					Me._DrawInfo.Y1_Low = Me.BPLo(Me._GraphStdVal.BpLo - 1)
					Me._DrawInfo.Y1_Max = Me.BPHi(Me._GraphStdVal.BpHi - 1)

				Case clsGraphManager.GraphDrawMode.HBIAnalysis

					Me._DrawInfo.DrawMode = clsGraphManager.GraphDrawMode.HBIAnalysis

					If Not Me._GraphData Is Nothing AndAlso Me._GraphData.Length > 0 Then
						If sStartP = "" Then
							Me._DrawInfo.X1_Low = Me._GraphData(0).dtMeasDate.Hour
						Else
							TempHour = DateTime.ParseExact(sStartA, ChgDateFormatNo(sLang, sArea) & " HH:mm:ss", ciProvider, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
							Me._DrawInfo.X1_Low = TempHour.Hour
						End If
					Else
						Me._DrawInfo.X1_Low = 0
					End If
					Me._DrawInfo.X1_Max = Me.DpTm(1)

					'----- 2006/11/13 disp bp level -----
					Me._DrawInfo.Y1_Low = Me.BPLo(Me._GraphStdVal.BpLo - 1)
					Me._DrawInfo.Y1_Max = Me.BPHi(Me._GraphStdVal.BpHi - 1)
					ReDim Me._DrawInfo.HBISetting(7)
					Me._DrawInfo.HBISetting(0) = Me._GraphStdVal.HpAIS
					Me._DrawInfo.HBISetting(1) = Me._GraphStdVal.HpAID
					Me._DrawInfo.HBISetting(2) = Me._GraphStdVal.HpSIS
					Me._DrawInfo.HBISetting(3) = Me._GraphStdVal.HpSID
					Me._DrawInfo.HBISetting(4) = Me._GraphStdVal.HoAIS
					Me._DrawInfo.HBISetting(5) = Me._GraphStdVal.HoAID
					Me._DrawInfo.HBISetting(6) = Me._GraphStdVal.HoSIS
					Me._DrawInfo.HBISetting(7) = Me._GraphStdVal.HoSID

			End Select

			'**********************************************************************************
			'  ヒットしているデータ位置を取得  ------------------------------------------------
			'**********************************************************************************
			If Me.lnDrawMode <> clsGraphManager.GraphDrawMode.AveTrend Then
				' With exceptions hidden, the first row not marked excluded becomes the hit point
				' and its list row is highlighted. With exceptions shown, the hit point is 0 and
				' no row is highlighted. If every row is excluded, HitDataPoint keeps its earlier
				' value.
				If Not Me._GraphData Is Nothing Then

					For nCnt = 0 To Me._GraphData.Length - 1

						'----- 例外データを含まない場合 -----
						If Me._DrawInfo.ExceptionFlag = False Then

							If Me._GraphData(nCnt).bExclude = False Then
								Me.HitDataPoint = nCnt

								'----- データが選択されている場合、色設定を変更する -----
								Call DataListBackColorSet(nCnt)
								Exit For
							End If

							'----- 例外データを含む場合 -----
						Else
							Me.HitDataPoint = 0
						End If

					Next nCnt

				End If
			Else
				' In AveTrend the hit point is the first average bucket with at least one
				' measurement (iNum > 0).
				If Not Me._AveData Is Nothing Then
					For nCnt = 0 To Me._AveData.Length - 1
						If Me._AveData(nCnt).iNum > 0 Then
							Me.HitDataPoint = nCnt
							'----- データが選択されている場合、色設定を変更する -----
							Call DataListBackColorSet(nCnt)
							Exit For
						End If
					Next
				End If

			End If

			'----- 描画データセット -----
			Me._GraphMng.GraphInfo = Me._DrawInfo
			Me._GraphMng.Patient = Me._PatientData
			' The last argument is the first stored measurement's time text with ":00:00" added,
			' or empty when no measurement is stored.
			Dim sFirstMeasTime As String = ""
			If Not Me._MeasData Is Nothing AndAlso Me._MeasData.Length > 0 Then
				sFirstMeasTime = ChgDateFormatToString(Me._MeasData(0).MeasDateTime, sLang, sArea, True, False, False) & ":00:00"
			End If
			Me._GraphMng.GraphDraw_Init(Me.picGraph, Me.sStartDate, sStartP, nPeriodA, nPeriodP, sRiseTimebuff, sBedTimebuff, "", False, False, False, "", "", False, "", "", sFirstMeasTime)

			'　その日の最初の時間からのように修正
			'************************************************************************************
			'  データをセットする処理  --------------------------------------------------------
			'************************************************************************************
			' (2004/11/26) 圧乗時間のあるアニメーションを除く
			If Me.lnDrawMode <> clsGraphManager.GraphDrawMode.AveTrend Then
				' Nothing is plotted when there are no rows. Correlation passes 0 as the analyze
				' mode, and only HBIAnalysis passes the rise and bed times.
				If Not Me._GraphData Is Nothing AndAlso Me._GraphData.Length > 0 Then
					Select Case Me.lnDrawMode
						Case ClsGraphManager.GraphDrawMode.Correlation
							Me._GraphMng.GraphDraw_Data(Me.picGraph, Me._GraphData, _
																		  0, _
																		  sStartA, sStartP, nPeriodA, nPeriodP, "", "", False)

						Case clsGraphManager.GraphDrawMode.HBIAnalysis

							Me._GraphMng.GraphDraw_Data(Me.picGraph, Me._GraphData, _
																		  nAnalyzeMode, _
																		  sStartA, sStartP, nPeriodA, nPeriodP, sRiseTimebuff, sBedTimebuff, False)
						Case Else
							'----- Others ------
							Me._GraphMng.GraphDraw_Data(Me.picGraph, Me._GraphData, _
																		  nAnalyzeMode, _
																		  sStartA, sStartP, nPeriodA, nPeriodP, "", "", False)
					End Select

					' Among the non-average modes, only Trend moves the hit bar after drawing.
					If Me.lnDrawMode = clsGraphManager.GraphDrawMode.Trend Then
						'----- グラフHit Point位置を移動 -----
						Call Move_HitBar(Me.HitDataPoint)
					End If
				End If
			Else
				If Not Me._AveData Is Nothing AndAlso Me._AveData.Length > 0 Then
					' GrAveData must be set before drawing; _GraphData passed here is Nothing in
					' this mode.
					Me._GraphMng.GrAveData = Me._AveData
					Me._GraphMng.GraphDraw_Data(Me.picGraph, Me._GraphData, _
																  nAnalyzeMode, _
																  sStartA, sStartP, nPeriodA, nPeriodP, "", "", False)
					'----- グラフHit Point位置を移動 -----
					Call Move_HitBar(Me.HitDataPoint)
				End If
			End If

			'----- ab 相関グラフのab両プロットは追加 '09/05/01 -----
			If Me.lnDrawMode = clsGraphManager.GraphDrawMode.Correlation Then
				' In partial mode the panel is split into two equal halves, e.g. pnlMain 600 and
				' tlbMain 40 give 280 each. Only then does _GraphMng2 take this mode's draw
				' settings.
				If nAnalyzeMode = 1 Then
					Me.picGraph.Dock = System.Windows.Forms.DockStyle.Top
					Me.picGraph.Height = (Me.pnlMain.Height - Me.tlbMain.Height) / 2
					Me.picGraphSub.Dock = System.Windows.Forms.DockStyle.Bottom
					Me.picGraphSub.Height = Me.picGraph.Height
					Me.picGraphSub.Visible = True
					'----- Subのグラフの定義をTrendから相関に置き換え -----
					Me._GraphMng2.GraphInfo = Me._DrawInfo
				Else
					' In whole-period mode the main graph fills the panel and the sub graph is
					' hidden with zero height.
					Me.picGraph.Dock = System.Windows.Forms.DockStyle.Fill
					Me.picGraphSub.Height = 0
					Me.picGraphSub.Visible = False
				End If
				' The sub graph is initialised in Correlation mode even when hidden, and its data
				' is drawn with analyze mode 1.
				Me._GraphMng2.GraphDraw_Init(Me.picGraphSub, "", "", 0, 0, "", "", "", False, False, False, "", "", False, "", "", "")
				'----- 表示データがある場合、グラフ表示（相関図）-----
				If Not Me._GraphData Is Nothing AndAlso Me._GraphData.Length > 0 Then
					Me._GraphMng2.GraphDraw_Data(Me.picGraphSub, Me._GraphData, 1, sStartA, sStartP, nPeriodA, nPeriodP, "", "", False)
				End If
			End If


		Catch ex As Exception
			' Any exception stops the draw part-way and shows a message titled with resource "C4".
			MsgBox("frmDspGraph:DispDrawGraph:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
		End Try

	End Sub

	'******************************************************************************
	'   機　能：グラフHit Point位置を移動
	'
	'   機能説明：
	'       iDataNo : データ数
	'   備　考：
	'
	'******************************************************************************
	Private Sub Move_HitBar(ByRef iDataNo As Integer)

		Dim iRow As Integer
		Dim dRet As Integer

		Try

			With Me
				' Scroll_MovePoint returns a row index. When it is non-negative and differs from
				' iDataNo, iDataNo (ByRef, so the caller's HitDataPoint too) drops by one: iDataNo
				' 5 with a result of 4 becomes 4. A result of -1 leaves it unchanged.
				dRet = Me._GraphMng.Scroll_MovePoint(Me.picGraph, Me.picHitBar, iDataNo)
			End With


			iRow = dRet
			If iRow <> iDataNo And iRow >= 0 Then
				iDataNo = iDataNo - 1
			End If

			' Only series switched on in SelectData get a value; switched-off series are blanked.
			If Me.lnDrawMode <> ClsGraphManager.GraphDrawMode.AveTrend Then
				With Me
					iRow = iDataNo
					If Me._DrawInfo.SelectData(0) = True Then
						.lblSys.Text = Format(Me._GraphData(iRow).iSYS, "##0")
					Else
						.lblSys.Text = ""
					End If
					If Me._DrawInfo.SelectData(1) = True Then
						.lblDIA.Text = Format(Me._GraphData(iRow).iDIA, "##0")
					Else
						.lblDIA.Text = ""
					End If
					If Me._DrawInfo.SelectData(2) = True Then
						.lblMap.Text = Format(Me._GraphData(iRow).iMAP, "##0")
					Else
						.lblMap.Text = ""
					End If
					If Me._DrawInfo.SelectData(3) = True Then
						.lblPR.Text = Format(Me._GraphData(iRow).iPR, "##0")
					Else
						.lblPR.Text = ""
					End If
					If Me._DrawInfo.SelectData(4) = True Then
						.lblDP.Text = Format(Me._GraphData(iRow).sDP, "##0.0")
					Else
						.lblDP.Text = ""
					End If
				End With
			Else
				With Me
					' AveTrend shows all four averages regardless of the checkboxes and always
					' blanks DP.
					.lblSys.Text = Me._AveData(iDataNo).iSYS.ToString
					.lblDIA.Text = Me._AveData(iDataNo).iDIA.ToString
					.lblMap.Text = Me._AveData(iDataNo).iMAP.ToString
					.lblPR.Text = Me._AveData(iDataNo).iPR.ToString
					.lblDP.Text = ""
				End With
			End If


		Catch ex As Exception
			MsgBox("frmDspGraph:Move_HitBar:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
		End Try

	End Sub
	  'グラフHit Point位置スプレッドの背景色を変更
	Public Sub DataListBackColorSet(ByVal iDataNo As Integer)

		Dim spd As FarPoint.Win.Spread.FpSpread

		Try

			'===================================================================================
			'   描画の更新を一時的に中断######################################################
			'===================================================================================
			If Me.lnDrawMode = ClsGraphManager.GraphDrawMode.AveTrend Then
				' The list to highlight follows the draw mode: spdAve for AveTrend, vasMeas2
				' otherwise.
				spd = Me.spdAve
			Else
				spd = Me.vasMeas2
			End If

			With spd
				'----- データがない場合スキップ -----
				If .ActiveSheet.RowCount = 0 Then Exit Sub

				.SuspendLayout()
				' iDataNoS of -1 means no earlier selection, so the view jumps back to the top
				' row.
				If Me.iDataNoS = -1 Then
					.SetViewportTopRow(0, 0)
				End If
				'''      点線描画ができなくなった為0のみ繰り返し 04/10/29
				'----- すべてのデータ列色設定を白色に -----
				Call ChgSprColorWhite(spd)
				'----- データの選択されている列の色を設定する -----
				.ActiveSheet.ActiveRowIndex = iDataNo
				' The chosen row is painted orange after every row has been reset to white.
				.ActiveSheet.ActiveRow.BackColor = System.Drawing.Color.FromArgb(255, 165, 74)

				'You need to scroll.
				If iDataNo <> -1 And .ActiveSheet.RowCount > 8 Then
					' Pages in blocks of 8, and only when there are more than 8 rows. Moving
					' forward onto a multiple of 8 puts that row on top (7→8 shows row 8 first).
					' Moving back onto a row ending a block puts row-7 on top (8→7 shows row 0
					' first), never below 0.
					If iDataNo > Me.iDataNoS And (iDataNo Mod 8 = 0) Then
						.SetViewportTopRow(0, iDataNo)
					End If
					If iDataNo < Me.iDataNoS And (iDataNo Mod 8 = 7) Then
						.SetViewportTopRow(0, CInt(IIf(iDataNo - 7 >= 0, iDataNo - 7, 0)))
					End If
				End If

				.ResumeLayout()
			End With
			' The previous selection is remembered so the next call can tell forward from backward
			' moves.
			Me.iDataNoS = iDataNo

		Catch ex As Exception
			MsgBox("frmDspGraph:DataListBackColorSet:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
		End Try

	End Sub


	Private Sub tmrLookUp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrLookUp.Tick
		Dim bDisp() As Boolean
		Dim sVal As String

		' bDisp gets five flags in the same SYS, DIA, MAP, pulse, DP order used by SelectData.
		ReDim bDisp(4)

		pAfter = Me.picGraph.PointToClient(System.Windows.Forms.Control.MousePosition)
		Dim data As clsGraphManager.GraphDrawData
		' Values appear only when the cursor has not moved since pBefore was recorded. The label
		' is placed at the cursor and shows only series both reported by GetPointData and checked.
		If pAfter.X = pBefore.X And pAfter.Y = pBefore.Y Then
			If Me._GraphMng.GetPointData(Me.picGraph, pAfter, bDisp, data) = True Then
				sVal = ""
				If bDisp(0) = True And Me.chkSYS.Checked = True Then
					sVal = sVal & "SYS:" & data.iSYS.ToString & " "
				End If
				If bDisp(1) = True And Me.chkDIA.Checked = True Then
					sVal = sVal & "DIA:" & data.iDIA.ToString & " "
				End If
				If bDisp(2) = True And Me.chkMAP.Checked = True Then
					sVal = sVal & "MAP:" & data.iMAP.ToString & " "
				End If
				If bDisp(3) = True And Me.chkPulse.Checked = True Then
					sVal = sVal & "PUL:" & data.iPR.ToString & " "
				End If
				If bDisp(4) = True And Me.chkDP.Checked = True Then
					sVal = sVal & "DP:" & data.sDP.ToString & " "
				End If

				' With nothing to show, the label keeps its earlier state and text.
				If sVal <> "" Then
					Me.lblGraphVal.Visible = True
					Me.lblGraphVal.Text = Trim(sVal)
					Me.lblGraphVal.Left = pAfter.X
					Me.lblGraphVal.Top = pAfter.Y
				End If
			End If
		End If

		' The timer disables itself on every tick, so each enable gives one lookup.
		Me.tmrLookUp.Enabled = False

	End Sub

	Private Sub vasMeas2_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles vasMeas2.ButtonClicked
		' Only the exclude checkbox in column 9 arms the refresh. The row is saved and the work
		' runs on the next tmrRefresh tick instead of inside the click event.
		If e.Column <> 9 Then
			Me.eRowSav = -1
		Else
			Me.eRowSav = e.Row
			Me.tmrRefresh.Enabled = True
		End If
	End Sub

	Private Sub tmrRefresh_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRefresh.Tick
		' One-shot: the timer stops first, and eRowSav of -1 (a click elsewhere) cancels the work.
		Me.tmrRefresh.Enabled = False

		If Me.eRowSav < 0 Then
			Exit Sub
		End If
		Me.vasMeas2.ActiveSheet.ActiveColumnIndex = 10
		Me.vasMeas2.ActiveSheet.ActiveColumnIndex = 9
		' The graph is redrawn only while exceptions are hidden. The part period is passed only in
		' partial analyze mode; mode 0 passes 0.
		If Me.chkException.Checked = False Then
			Me.DispDrawGraph(Me.nAnalyzeMode, Me.sStartDate, Me.sStartPart, Me.nPeriodAll, IIf(Me.nAnalyzeMode = 0, 0, Me.nPeriodPart), Me._RiseTime, Me._BedTime)
		End If

		With Me.vasMeas2
			Dim sDateTime As String
			Dim sKorO As String
			Dim sSQL As String
			Dim dRecord As Long
			Dim ctMeasMain() As clsMeasMain.tMeasMain
			Dim ctMeasSub() As clsMeasSub.tMeasSub
			Dim sErrMsg As String
			Dim lMeasureID As String
			Dim iCnt As Integer

			'----- 初期化 -----
			sDateTime = .ActiveSheet.GetText(Me.eRowSav, 0)
			' Column 11 holds the MeasSub record ID, used below in the query and the update.
			sKorO = .ActiveSheet.GetText(Me.eRowSav, 11)

			If sDateTime = "" Then
				Exit Sub
			End If

			'======================================================================================
			'  更新処理
			'======================================================================================
			' ----- 計測データを取得 -----
			If Me._MeasData(Me.eRowSav).MeasureID = 0 Then
				Exit Sub
			End If

			lMeasureID = CStr(Me._MeasData(Me.eRowSav).MeasureID)
			' Exactly one MeasMain record must match; a lookup failure shows the DB message, and
			' any other count shows resource M1031.
			If objDB.MeasMain.GetData("WHERE ID = " & lMeasureID, ctMeasMain, dRecord, sErrMsg) = False Then
				MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
				Exit Sub
			End If

			If dRecord <> 1 Then
				MsgBox(rm.GetString("M1031"), MsgBoxStyle.Critical, rm.GetString("C4"))
				Exit Sub
			End If

			' Val then CLng turns the column-11 text into the ID, e.g. "12" gives 12 and
			' non-numeric text gives 0. The sub record must also match exactly once.
			sSQL = "WHERE MeasureID = " & lMeasureID & " AND ID = " & CStr(CLng(Val(sKorO)))
			sSQL = sSQL & IIf(Me.lnDrawMode = clsGraphManager.GraphDrawMode.Trend, " ORDER BY ID", " ORDER BY MeasDateTime, ID")
			If objDB.MeasSub.GetData(sSQL, ctMeasSub, dRecord, sErrMsg) = False Then
				MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
				Exit Sub
			End If

			If dRecord <> 1 Then
				MsgBox(rm.GetString("M1031"), MsgBoxStyle.Critical, rm.GetString("C4"))
				Exit Sub
			End If

			'----- レコード更新 -----
			iCnt = 0

			'------------新規更新時に数値をセット
			ctMeasMain(iCnt).UpdateUserName = LoginName                 '更新者名()
			' The main record is stamped with the login name and current time, then written back
			' keyed by its ID, PatientID and MeasDateTime.
			ctMeasMain(iCnt).UpdateDateTime = Now                 '更新日時()

			If objDB.MeasMain.UpdateRecord(ctMeasMain(0), lMeasureID, CStr(ctMeasMain(iCnt).PatientID), CStr(ctMeasMain(iCnt).MeasDateTime), sErrMsg) = False Then
				MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
				Exit Sub
			End If

			iCnt = 0
			' Exclude is flipped only when it differs from the checkbox, so the stored flag ends
			' equal to the cell.
			If ctMeasSub(iCnt).Exclude <> Me.vasMeas2.ActiveSheet.GetValue(Me.eRowSav, 9) Then
				ctMeasSub(iCnt).Exclude = Not ctMeasSub(iCnt).Exclude
			End If
			If objDB.MeasSub.UpdateRecord(ctMeasSub(0), sKorO, lMeasureID, sErrMsg) = False Then
				MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
				Exit Sub
			End If

			'----- 再取得 -----
			Dim sDataID() As Integer
			ReDim sDataID(UBound(Me._DataID))
			For iCnt = 0 To UBound(Me._DataID)
				sDataID(iCnt) = CInt(Val(Me._DataID(iCnt)))
			Next iCnt

			' The patient form is refreshed only when it is open, using this form's patient ID and
			' data IDs.
			If Not fmDspPatient Is Nothing Then
				fmDspPatient.RefreshVasMeas(Me._PatientID.ToString, Me._DataID)
			End If
		End With

	End Sub

End Class
