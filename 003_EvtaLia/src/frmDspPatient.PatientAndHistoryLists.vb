' Loads patient and measurement data from the database into the form's grids and draws a trend
' preview from them. Selecting a row in vasPatient loads that patient into the info tabs.
' Selecting a row in vasHistory flags that measurement as LastSelected in MeasMain and loads its
' MeasMain and MeasSub records. DispSprRowData then writes the MeasSub records into vasMeas one
' row at a time, and DispPreviewTrend rebuilds the graph by reading vasMeas back. The preview
' therefore depends on vasMeas being filled first, and the column layout and date text written by
' DispSprRowData must match what DispPreviewTrend parses.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports ControlDB.clsMeasMain
Imports ControlDB.clsMeasSub
Imports System.Drawing.Drawing2D
Imports FarPoint.Win.Spread.CellType


Partial Public Class frmDspPatient
	Inherits System.Windows.Forms.Form


	'トレンドプレビュー画面を表示する
	Private Function DispPreviewTrend() As Boolean

		Dim dtWork2 As DateTime				'2003.09.30
		Dim dtMin As DateTime
		Dim dtMax As DateTime
		Dim nRetVal As Long
		Dim sErrMsg As String
		Dim tData As ControlDB.clsGraphStdVal.tGraphStdVal
		Dim sName As String
		Dim sDate As String

		' Builds a culture name from the language, adding "-area" only when an area is set, so
		' dates parse the way they were formatted.
		Dim sLang As String = modMain.sLang & IIf(modMain.sArea <> "", "-" + modMain.sArea, "")	'2006/11/09
		Dim myProvider As New System.Globalization.CultureInfo(sLang, True)	'2006/11/09

		DispPreviewTrend = False

		'グラフ用設定値取得
		If objDB.GraphStdVal.GetData(tData, nRetVal, sErrMsg) = False Then
			MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
			Exit Function
		End If

		' The first grid row gives the axis start and the last row gives the axis end. An empty
		' grid leaves the function returning False with nothing drawn.
		With vasMeas

			If .ActiveSheet.RowCount = 0 Then	'2003.09.30
				Exit Function
			End If
			sDate = .ActiveSheet.GetText(0, 0)							'2003.09.30
			sName = .ActiveSheet.GetText(.ActiveSheet.RowCount - 1, 0)	'2003.09.30

		End With

		_DrawInfo.DrawMode = clsGraphManager.GraphDrawMode.Trend

		dtMin = DateTime.ParseExact(sDate, ChgDateFormatNo(modMain.sLang, modMain.sArea) + " HH:mm", myProvider, System.Globalization.DateTimeStyles.NoCurrentDateDefault)	'2006/11/09
		' The x axis starts at the hour of the first measurement, and dtMin is pulled back to the
		' top of that hour so the span below is measured from there.
		_DrawInfo.X1_Low = dtMin.Hour
		dtMin = DateAdd(DateInterval.Minute, -dtMin.Minute, dtMin)
		dtMin = DateAdd(DateInterval.Second, -dtWork2.Second, dtMin)
		sHomeSt = ChgDateFormatToString2(dtMin, modMain.sLang, modMain.sArea, True)	'2005.06.02

		dtMax = DateTime.ParseExact(sName, ChgDateFormatNo(modMain.sLang, modMain.sArea) + " HH:mm", myProvider, System.Globalization.DateTimeStyles.NoCurrentDateDefault)	'2006/11/09
		nRetVal = DateDiff(DateInterval.Second, dtMin, dtMax)

		' The x axis spans at least 6 hours (21600 s); longer spans round up to whole hours.
		' Example: first 09:40 and last 16:10 give dtMin 09:00 and 25800 s; 25800 \ 3600 = 7 with
		' a remainder, so X1_Max is 8.
		If nRetVal <= 21600 Then
			_DrawInfo.X1_Max = 6
		Else
			If (nRetVal Mod 3600) = 0 Then
				_DrawInfo.X1_Max = nRetVal \ 3600
			Else
				_DrawInfo.X1_Max = (nRetVal \ 3600) + 1
			End If
		End If

		' The stored GraphStdVal settings are used as one-based indexes into the BPLo, BPHi, DPLo
		' and DPHi tables.
		_DrawInfo.Y1_Low = BPLo(tData.BpLo - 1)
		_DrawInfo.Y1_Max = BPHi(tData.BpHi - 1)
		_DrawInfo.Y2_Low = DPLo(tData.DpLo - 1)
		_DrawInfo.Y2_Max = DPHi(tData.DpHi - 1)

		' All five series selection flags are switched on for the preview.
		_DrawInfo.SelectData = Nothing
		ReDim _DrawInfo.SelectData(4)
		_DrawInfo.SelectData(0) = True
		_DrawInfo.SelectData(1) = True
		_DrawInfo.SelectData(2) = True
		_DrawInfo.SelectData(3) = True
		_DrawInfo.SelectData(4) = True			'2007/04/03
		_DrawInfo.ExceptionFlag = False

		_GraphData = Nothing	'2007/07/19

		' Rebuilds _GraphData from the grid text, growing the array by one element per row and
		' stopping at the first row whose date cell is blank. Error rows hold "---", which Val
		' turns into 0.
		With vasMeas

			Dim i As Long
			For i = 0 To (.ActiveSheet.RowCount - 1)

				If .ActiveSheet.GetText(i, 0) = "" Then
					Exit For
				End If

				ReDim Preserve _GraphData(i)
				_GraphData(i).dtMeasDate = System.DateTime.ParseExact(.ActiveSheet.GetText(i, 0), ChgDateFormatNo(modMain.sLang, modMain.sArea) + " HH:mm", myProvider, System.Globalization.DateTimeStyles.NoCurrentDateDefault)	'2006/11/09
				_GraphData(i).iSYS = Val(.ActiveSheet.GetText(i, 1))
				_GraphData(i).iDIA = Val(.ActiveSheet.GetText(i, 2))
				_GraphData(i).iMAP = Val(.ActiveSheet.GetText(i, 3))
				_GraphData(i).iPR = Val(.ActiveSheet.GetText(i, 4))
				_GraphData(i).sDP = Val(.ActiveSheet.GetText(i, 5))
				' A row counts as manual when its event text in column 6 contains "Manual", and as
				' excluded when column 9 holds 1.
				_GraphData(i).bManual = IIf(InStr(.ActiveSheet.GetText(i, 6), "Manual") = 0, False, True)
				_GraphData(i).bExclude = IIf(.ActiveSheet.GetValue(i, 9) = 1, True, False)	'2004.10.24
			Next i

		End With

		' GraphInfo must be set before GraphDraw_Init so the axes use the ranges computed above.
		' Data is drawn only when at least one row was read.
		_GraphMng.GraphInfo = _DrawInfo
		_GraphMng.GraphDraw_Init(picPreview, "", "", 0, 0, "", "", sHomeSt, False, False, False, "", "", False, "", "", "")

		'始めはデータ無し(PULSEのみのデータにはまだ対応していない)

		'データセット
		If Not _GraphData Is Nothing Then
			If _GraphData.Length > 0 Then
				_GraphMng.GraphDraw_Data(picPreview, _GraphData, 0, "", "", 0, 0, "", "", False)
			End If
		End If

		DispPreviewTrend = True

	End Function

	Private Sub vasPatient_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles vasPatient.CellClick

		Dim sKarteNo As String

		' A click on the column header is ignored. Otherwise column 1 of the clicked row holds the
		' chart number used to look up the patient.
		If e.ColumnHeader = True And e.Row = 0 Then
			Exit Sub
		End If

		'現在クリックされた行の患者カルテNoを取得する
		With vasPatient
			sKarteNo = .ActiveSheet.GetText(e.Row, 1)
		End With

		'ステータスにカルテNoが設定されていないときは終了
		If sKarteNo.Trim = "" Then
			Exit Sub
		End If

		DspInfoPatientCommon(sKarteNo)

	End Sub

	''' <summary>
	''' Uses NewRow, so moving through the list with the keyboard loads each patient just as a click
	''' does.
	''' </summary>
	Private Sub vasPatient_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles vasPatient.LeaveCell

		Dim sKarteNo As String

		'現在クリックされた行の患者カルテNoを取得する
		With vasPatient
			sKarteNo = .ActiveSheet.GetText(e.NewRow, 1)
		End With

		'ステータスにカルテNoが設定されていないときは終了
		If sKarteNo.Trim = "" Then
			Exit Sub
		End If

		DspInfoPatientCommon(sKarteNo)

	End Sub

	Private Sub DspInfoPatientCommon(ByVal sKarteNo As String)

		Dim nRetVal As Long
		Dim sErrMsg As String
		Dim tData() As ControlDB.clsPatient.tPatient

		'サーバのPatientテーブルからデータを取得する
		If objDB.Patient.GetData("WHERE KarteNo = '" & sKarteNo.Replace("'", "''") & "'", tData, nRetVal, sErrMsg) = False Then
			MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
			Exit Sub
		End If

		'データ表示前に初期化
		ClearPatientInfo()

		If nRetVal = 0 Then	'データがない場合

			Exit Sub

		Else	'データが存在する場合
			' Only the first matching record is kept in the form-level tDataP.
			ReDim tDataP(0)
			With tDataP(0)
				tDataP(0) = tData(0)
			End With
			' 情報データ表示
			DspInfoPatient(tData)

		End If

		tabPatient.SelectedIndex = 0

	End Sub

	Private Sub vasHistory_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles vasHistory.CellClick

		Try
			Dim i As Integer
			Dim nRow As Integer
			Dim sErrMsg As String
			Dim sID As String
			Dim sSQL As String

			nRow = e.Row

			' 測定IDクリアー
			lblMeasID.Text = ""

			'クリックされた行が項目行か
			If e.ColumnHeader = True And nRow = 0 Then
				Exit Sub
			End If

			With vasHistory
				' Column 6 holds the MeasMain ID; a blank ID marks an empty row and is ignored.
				sID = .ActiveSheet.GetText(nRow, 6)
				If sID.Trim = "" Then
					Exit Sub
				End If
			End With

			'クリックされた行の測定IDを保存
			lblMeasID.Text = sID.Trim

			With vasHistory

				'---------- チェックボックス操作 ----------
				'全てのチェックをはずした後に指定行のチェックを入れる
				.SuspendLayout()
				' Column 8 acts as a single-choice check: every row is cleared and then only the
				' chosen row is set.
				For i = 0 To .ActiveSheet.RowCount - 1
					.ActiveSheet.SetText(i, 8, "0")
				Next i
				.ActiveSheet.SetText(nRow, 8, "1")
				.ResumeLayout()

			End With

			' MeasMainテーブルを更新する
			sSQL = "UPDATE MeasMain SET LastSelected = False WHERE PatientID = " & Val(lblPatientID.Text)
			If objDB.ExecuteFreeSQL(sSQL, sErrMsg) = False Then
				MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
				Exit Sub
			End If

			' MeasMainテーブルを更新する
			sSQL = "UPDATE MeasMain SET LastSelected = True WHERE PatientID = " & Val(lblPatientID.Text) & " AND ID = " & Val(sID)
			If objDB.ExecuteFreeSQL(sSQL, sErrMsg) = False Then
				MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
				Exit Sub
			End If

			' The view switches to tab 2 and focus returns to the list only after the detail loads
			' successfully.
			If DspMeasMainAndSub(sID) = True Then
				'タブの変更
				tabPatient.SelectedIndex = 2
				vasHistory.Focus()
			End If

		Catch exp As Exception
			MsgBox("frmDspPatient:vasHistory_CellClick:" & exp.Message, MsgBoxStyle.Exclamation, rm.GetString("C4"))
		End Try

	End Sub

	''' <summary>
	''' Repeats the click logic for keyboard moves to NewRow, but leaves lblMeasID as it is.
	''' </summary>
	Private Sub vasHistory_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles vasHistory.LeaveCell

		Try
			Dim i As Integer
			Dim nRow As Integer
			Dim sErrMsg As String
			Dim sID As String
			Dim sSQL As String

			nRow = e.NewRow

			With vasHistory
				sID = .ActiveSheet.GetText(nRow, 6)
				If sID.Trim = "" Then
					Exit Sub
				End If
			End With

			With vasHistory

				'---------- チェックボックス操作 ----------
				'全てのチェックをはずした後に指定行のチェックを入れる
				.SuspendLayout()
				For i = 0 To .ActiveSheet.RowCount - 1
					.ActiveSheet.SetText(i, 8, "0")
				Next i
				.ActiveSheet.SetText(nRow, 8, "1")
				.ResumeLayout()

			End With

			' MeasMainテーブルを更新する
			sSQL = "UPDATE MeasMain SET LastSelected = False WHERE PatientID = " & Val(lblPatientID.Text)
			If objDB.ExecuteFreeSQL(sSQL, sErrMsg) = False Then
				MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
				Exit Sub
			End If

			' MeasMainテーブルを更新する
			sSQL = "UPDATE MeasMain SET LastSelected = True WHERE PatientID = " & Val(lblPatientID.Text) & " AND ID = " & Val(sID)
			If objDB.ExecuteFreeSQL(sSQL, sErrMsg) = False Then
				MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
				Exit Sub
			End If

			If DspMeasMainAndSub(sID) = True Then
				'タブの変更
				tabPatient.SelectedIndex = 2
				vasHistory.Focus()
			End If

		Catch exp As Exception
			MsgBox("frmDspPatient:vasHistory_LeaveCell:" & exp.Message, MsgBoxStyle.Exclamation, rm.GetString("C4"))
		End Try

	End Sub

	Private Function DspMeasMainAndSub(ByVal sID As String) As Boolean

		DspMeasMainAndSub = False

		Dim i As Integer
		Dim dt As DateTime
		Dim dtRise As DateTime
		Dim dtBed As DateTime
		Dim nRetVal As Long
		Dim nSum As Integer
		Dim sErrMsg As String
		Dim tData As ControlDB.clsGraphStdVal.tGraphStdVal
		Dim tDataM() As tMeasMain
		Dim tDataS() As ControlDB.clsMeasSub.tMeasSub

		'グラフ用設定値を取得(異常基準設定はないが)
		If objDB.GraphStdVal.GetData(tData, nRetVal, sErrMsg) = False Then
			MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
			Exit Function
		End If

		' The display settings must come back as exactly one row; otherwise message M1002 is shown
		' and nothing is loaded.
		If nRetVal <> 1 Then
			MsgBox(rm.GetString("M1002"), MsgBoxStyle.Information, rm.GetString("C2"))
			Exit Function
		End If

		'指定IDのMeasMainデータを取得する 2003/09/16
		If objDB.MeasMain.GetData("WHERE ID = " & Val(sID) & " AND PatientID = " & Val(lblPatientID.Text), tDataM, nRetVal, sErrMsg) = False Then
			MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
			Exit Function
		End If

		' Filtering by both ID and the displayed patient's ID keeps another patient's measurement
		' from loading. Any count other than one disables the detail tab.
		If nRetVal <> 1 Then	'データが1件でない場合
			tabPatient.TabPages(2).Enabled = False
			MsgBox(rm.GetString("M1002"), MsgBoxStyle.Information, rm.GetString("C2"))
			Exit Function
		End If

		tabPatient.TabPages(2).Enabled = True

		i = 0
		If tDataM(i).RiseTime = "" Then
			cmbWpHH.SelectedIndex = -1
			cmbWpMM.SelectedIndex = -1
		Else
			' The stored time gets ":00" appended before conversion: "07:30" becomes 07:30:00, and
			' the combos are then searched for the prefixes "07" and "30".
			dtRise = CDate(tDataM(i).RiseTime & ":00")
			cmbWpHH.SelectedIndex = cmbWpHH.FindString(Format(dtRise.Hour, "00"))
			cmbWpMM.SelectedIndex = cmbWpMM.FindString(Format(dtRise.Minute, "00"))
		End If

		If tDataM(i).BedTime = "" Then
			cmbSpHH.SelectedIndex = -1
			cmbSpMM.SelectedIndex = -1
		Else
			dtBed = CDate(tDataM(i).BedTime & ":00")
			cmbSpHH.SelectedIndex = cmbSpHH.FindString(Format(dtBed.Hour, "00"))
			cmbSpMM.SelectedIndex = cmbSpMM.FindString(Format(dtBed.Minute, "00"))
		End If

		txtRecorderID.Text = tDataM(i).RecorderID
		' An exact match is required here; a value missing from the list leaves the combo at index
		' -1.
		cmbFirstPrs.SelectedIndex = cmbFirstPrs.FindStringExact(tDataM(i).FirstPrs)
		cmbCuf.SelectedIndex = cmbCuf.FindStringExact(tDataM(i).CuffSize)
		cmbMeasMach.SelectedIndex = cmbMeasMach.FindStringExact(tDataM(i).MeasMach)
		cmbDisp.SelectedIndex = IIf(tDataM(i).DispMode = True, 0, 1)
		cmbBuzzer.SelectedIndex = IIf(tDataM(i).BuzzerMode = True, 0, 1)

		' A copy of the loaded MeasMain record is kept in the form-level tDataMeasOne.
		ReDim tDataMeasOne(0)
		With tDataMeasOne(0)
			tDataMeasOne(0) = tDataM(0)
		End With

		' 測定サブ テーブルから指定測定レコードを取得する
		If objDB.MeasSub.GetData("WHERE MeasureID = " & tDataM(0).ID & " ORDER BY ID", tDataS, nRetVal, sErrMsg) = False Then
			MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
			Exit Function
		End If

		'測定サブテーブルのデータを表示する
		With vasMeas

			.SuspendLayout()
			' The row count is reset to 0 so rows from the previously shown measurement are
			' removed. nSum starts at 0 and counts the rows written.
			.ActiveSheet.RowCount = 0

			If nRetVal <> 0 Then	'レコードが存在する場合

				Dim k As Integer
				For k = 0 To UBound(tDataS)
					' ModeKorO selects which KorO codes get a row and which flag DispSprRowData
					' receives. In every mode a record gets at most one row, and a ModeKorO value
					' outside 1 to 4 shows no rows.
					Select Case tData.ModeKorO
						Case 1 'Kコロトフのみ
							'表示するデータがあるか調べて、あれば設定する
							If tDataS(k).KorO = 2 Or tDataS(k).KorO = 3 Then	'Korotoff or Korotoff&Oscillation
								'Korotoffデータ設定
								DispSprRowData(True, vasMeas, tDataS, k, nSum, tDataM(0).MeasMach)
							End If
						Case 2 'Kコロトフ&オシロメトリック両方表示
							If tDataS(k).KorO = 2 Or tDataS(k).KorO = 3 Then	'Kコロトフ or Kコロトフ&オシロメトリック
								'Kコロトフデータ設定
								DispSprRowData(True, vasMeas, tDataS, k, nSum, tDataM(0).MeasMach)
							ElseIf tDataS(k).KorO = 1 Then						'Oscillotic
								'オシロメトリックデータ設定
								DispSprRowData(False, vasMeas, tDataS, k, nSum, tDataM(0).MeasMach)
							End If
						Case 3 'オシロメトリックのみ
							If tDataS(k).KorO = 1 Or tDataS(k).KorO = 3 Then	'Oscillotic or Korotoff&Oscillation
								'オシロメトリックデータ設定
								DispSprRowData(False, vasMeas, tDataS, k, nSum, tDataM(0).MeasMach)
							End If
						Case 4 'オシロメトリック優先（初期値）
							'表示するデータがあるか調べて、あれば設定する
							'始めにオシロメトリックのみのレコードを調べる
							If tDataS(k).KorO = 1 Or tDataS(k).KorO = 3 Then	'Oscillotic or Korotoff&Oscillation
								'オシロメトリックデータ設定
								DispSprRowData(False, vasMeas, tDataS, k, nSum, tDataM(0).MeasMach)
								'次にKコロトフのみのレコードを調べる
							ElseIf tDataS(k).KorO = 2 Then
								'Korotoffデータ設定
								DispSprRowData(True, vasMeas, tDataS, k, nSum, tDataM(0).MeasMach)
							End If
					End Select
				Next k

			End If

			.ResumeLayout()

		End With

		' The preview is drawn only when at least one row was written; otherwise the old image is
		' cleared.
		If nSum > 0 Then
			'グラフ表示
			DispPreviewTrend()
		Else
			picPreview.Image = Nothing
		End If

		DspMeasMainAndSub = True

	End Function

	'ボタンクリックイベント'2005.03.18
	Private Sub vasHistory_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles vasHistory.ButtonClicked
		' Only the button in column 4 is handled: its row is saved and the timer started, so the
		' work runs on a later tick rather than inside this event. Other columns set nSaveRow to
		' -1.
		If e.Column <> 4 Then
			nSaveRow = -1
			Exit Sub
		End If
		nSaveRow = e.Row
		tmrKick.Enabled = True
	End Sub

	'タイマークリックイベント'2005.03.18
	Private Sub tmrKick_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrKick.Tick
		' The timer is stopped first so that each button click triggers UpdateMeasMain once. The
		' active column is moved to 4 and then to 5 beforehand.
		tmrKick.Enabled = False
		vasHistory.ActiveSheet.ActiveColumnIndex = 4
		vasHistory.ActiveSheet.ActiveColumnIndex = 5
		UpdateMeasMain()
	End Sub

	''' <summary>
	''' Appends one row at index nSum and advances nSum. False fills the row from the K-prefixed
	''' fields with label L2003; True fills it from the O-prefixed fields with label L2008. bWork is
	''' always True, so the ElseIf branch simply means bDspOsc is True.
	''' </summary>
	Private Function DispSprRowData(ByVal bDspOsc As Boolean, ByVal vasTemp As FarPoint.Win.Spread.FpSpread, ByVal tDataS() As ControlDB.clsMeasSub.tMeasSub, ByVal nCnt As Integer, ByRef nSum As Integer, ByVal sMach As String) As Boolean

		Dim bWork As Boolean = True

		Try
			If bDspOsc = False Then 'Kコロトフデータ設定'2005.09.02
				With vasTemp.ActiveSheet
					' Rows are added one at a time, so the row count always equals the number of
					' rows written so far.
					.RowCount = nSum + 1	'2003.09.30
					.SetRowHeight(nSum, 18)
					.SetRowSizeable(nSum, False)
					'表示データセット
					'年を表示しない
					.SetText(nSum, 0, ChgDateFormatToString2(tDataS(nCnt).MeasDateTime, sLang, sArea, False))

					'if klow high=error then "---"
					If Val(tDataS(nCnt).KError) = 0 Then	'測定が正常のとき

						.SetText(nSum, 1, tDataS(nCnt).KSys)
						.SetText(nSum, 2, tDataS(nCnt).KDia)
						.SetText(nSum, 3, tDataS(nCnt).KMap)
						.SetText(nSum, 4, tDataS(nCnt).KPul)
						' DP is shown with one decimal place; for example, 5 becomes "5.0".
						.SetText(nSum, 5, Format(tDataS(nCnt).KDP, "##0.0"))	'2003/09/22

					Else

						.SetText(nSum, 1, "---")
						.SetText(nSum, 2, "---")
						.SetText(nSum, 3, "---")
						.SetText(nSum, 4, "---")
						.SetText(nSum, 5, "---")

					End If

					' Columns 6 to 12 hold the event text, type label, error code, exclude flag (1
					' or 0), comment, MeasureID and ID. DispPreviewTrend reads columns 6 and 9.
					.SetText(nSum, 6, GetEventContent(sMach, tDataS(nCnt).KEcode))
					.SetText(nSum, 7, rm.GetString("L2003"))
					.SetText(nSum, 8, tDataS(nCnt).KError)
					.SetValue(nSum, 9, IIf(tDataS(nCnt).Exclude = True, 1, 0))	'2004.10.24
					.SetText(nSum, 10, tDataS(nCnt).Comment)
					.SetText(nSum, 11, tDataS(nCnt).MeasureID)	'2007/11/22
					.SetText(nSum, 12, tDataS(nCnt).ID)	'2007/11/22
					nSum += 1	'2003.09.30
				End With
			ElseIf bDspOsc = bWork Then 'オシロメトリックデータ'2005.09.02
				With vasTemp.ActiveSheet
					.RowCount = nSum + 1	'2003.09.30
					.SetRowHeight(nSum, 18)
					.SetRowSizeable(nSum, False)
					'表示データセット
					'年を表示しない
					.SetText(nSum, 0, ChgDateFormatToString2(tDataS(nCnt).MeasDateTime, sLang, sArea, False))

					'if klow high=error then "---"
					If Val(tDataS(nCnt).OError) = 0 Then	'測定が正常のとき

						.SetText(nSum, 1, tDataS(nCnt).OSys)
						.SetText(nSum, 2, tDataS(nCnt).ODia)
						.SetText(nSum, 3, tDataS(nCnt).OMap)
						.SetText(nSum, 4, tDataS(nCnt).OPul)
						.SetText(nSum, 5, Format(tDataS(nCnt).ODP, "##0.0"))	'2003/09/22

					Else

						.SetText(nSum, 1, "---")
						.SetText(nSum, 2, "---")
						.SetText(nSum, 3, "---")
						.SetText(nSum, 4, "---")
						.SetText(nSum, 5, "---")

					End If

					.SetText(nSum, 6, GetEventContent(sMach, tDataS(nCnt).OEcode))
					.SetText(nSum, 7, rm.GetString("L2008"))
					.SetText(nSum, 8, tDataS(nCnt).OError)
					.SetValue(nSum, 9, IIf(tDataS(nCnt).Exclude = True, 1, 0))	'2004.10.24
					.SetText(nSum, 10, tDataS(nCnt).Comment)
					.SetText(nSum, 11, tDataS(nCnt).MeasureID)	'2007/11/22
					.SetText(nSum, 12, tDataS(nCnt).ID)	'2007/11/22
					nSum += 1	'2003.09.30
				End With
			End If

			Return True

		Catch exp As Exception

			' If an exception occurs, a message is shown and False is returned, and nSum is left
			' unincremented.
			MsgBox("frmDspPatient:DispSprRowData:" & exp.Message, MsgBoxStyle.Exclamation, rm.GetString("C4"))
			Return False

		End Try

	End Function

	'マニュアル入力　'2005.09.09
	Private Sub vasHistory_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles vasHistory.CellDoubleClick
		Dim sErrMsg As String
		Dim nRetVal As Long
		Dim todt As DateTime
		Dim tData() As tMeasMain
		Dim sID As String
		Dim sLang As String = modMain.sLang & IIf(modMain.sArea <> "", "-" + modMain.sArea, "")

		' Double-clicks on the button column are ignored, and so are double-clicks by users whose
		' authority is below Doctor.
		If e.Column = 4 Then
			Exit Sub
		End If

		If modMain.Authority < EvtaLia.modMain.eAuthority.Doctor Then
			Exit Sub
		End If

		With vasHistory
			sID = .ActiveSheet.GetText(e.Row, 6)
			If sID.Trim = "" Then
				Exit Sub
			End If
		End With

		' The measurement is looked up by ID alone; no record found disables the detail tab.
		If objDB.MeasMain.GetData("WHERE ID = " & Val(sID), tData, nRetVal, sErrMsg) = False Then
			MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
			Exit Sub
		End If

		If nRetVal = 0 Then
			tabPatient.TabPages(2).Enabled = False
			Exit Sub
		End If
		tabPatient.TabPages(2).Enabled = True

		todt = tData(0).MeasDateTime

	End Sub

End Class
