Option Strict Off
Option Explicit On

Imports ControlDB.clsDBCommon
Imports System.Data.OleDb
Imports CommABPM.clsCom

Partial Public Class frmDspGraph
	Inherits System.Windows.Forms.Form

	'The Name of The current patient

	'The Data IDs to be displayed

	'The current graph draw mode

	'The measurement records to be graphed

	'The Measurement set records related to _MeasData

	'Average data

	'Standard data

	'The current point of the cursor

	'The previous point of the cursor

	'Period ALL

	'Flag to set whether the section selecting window is displayed

	Private Sub vasMeas2_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles vasMeas2.Change
		'Update the comments column

		If e.Column <> 10 Then Exit Sub

		Dim lCount As Long
		Dim sTextBuf As String
		Dim sErrorString As String
		Dim sSysTime As String
		Dim sMeasureID As String
		Dim sMDate As String
		Dim tDataM() As ControlDB.clsMeasMain.tMeasMain
		Dim tDataS() As ControlDB.clsMeasSub.tMeasSub
		Dim nIndex As Integer

		With vasMeas2
			sMDate = .ActiveSheet.GetText(e.Row, 0)
			sTextBuf = .ActiveSheet.GetText(e.Row, 10)
			sSysTime = .ActiveSheet.GetText(e.Row, 11)
		End With

		If sMDate = "" Then Exit Sub

		' Spread rows map one-to-one onto _MeasData by index, so e.Row picks the record behind the
		' edited row. A MeasureID of 0 means there is no stored measurement set, so nothing is
		' saved.
		If _MeasData(e.Row).MeasureID = 0 Then Exit Sub

		' Column 11 holds the MeasSub ID written by DispSprRowData, and it is put straight into
		' the WHERE text. Anything non-numeric stops the save here.
		If Not IsNumeric(sSysTime) Then Exit Sub

		sMeasureID = CStr(_MeasData(e.Row).MeasureID)

		'Find in MeasMain
		If Not objDB.MeasMain.GetData("WHERE ID = " & sMeasureID, tDataM, lCount, sErrorString) Then
			MsgBox(sErrorString, MsgBoxStyle.Critical, rm.GetString("C4"))
			Exit Sub
		End If
		' Exactly one MeasMain row must match. Zero or several matches show M1031 and nothing is
		' written.
		If lCount <> 1 Then
			MsgBox(rm.GetString("M1031"), MsgBoxStyle.Critical, rm.GetString("C4"))
			Exit Sub
		End If

		'Read MeasSub Data
		If Not objDB.MeasSub.GetData("WHERE MeasureID = " & sMeasureID & " AND ID = " & sSysTime & IIf(lnDrawMode = clsGraphManager.GraphDrawMode.Trend, " ORDER BY ID", " ORDER BY MeasDateTime, ID"), tDataS, lCount, sErrorString) Then
			MsgBox(sErrorString, MsgBoxStyle.Critical, rm.GetString("C4"))
			Exit Sub
		End If
		If lCount <> 1 Then
			MsgBox(rm.GetString("M1031"), MsgBoxStyle.Critical, rm.GetString("C4"))
			Exit Sub
		End If

		'Update MeasMain
		nIndex = 0

		' MeasMain is rewritten only to stamp who changed it and when, while the comment itself
		' lives in MeasSub. MeasMain is updated first, so a failed MeasSub update leaves this
		' stamp in place without the comment.
		tDataM(nIndex).UpdateUserName = LoginName
		tDataM(nIndex).UpdateDateTime = Now
		If Not objDB.MeasMain.UpdateRecord(tDataM(0), sMeasureID, CStr(tDataM(0).PatientID), CStr(tDataM(0).MeasDateTime), sErrorString) Then
			MsgBox(sErrorString, MsgBoxStyle.Critical, rm.GetString("C4"))
			Exit Sub
		End If

		'Update MeasSub
		nIndex = 0

		tDataS(nIndex).Comment = sTextBuf
		If Not objDB.MeasSub.UpdateRecord(tDataS(0), sSysTime, sMeasureID, sErrorString) Then
			MsgBox(sErrorString, MsgBoxStyle.Critical, rm.GetString("C4"))
			Exit Sub
		End If

	End Sub

	Private Sub picGraph_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picGraph.MouseMove
		If lnDrawMode <> clsGraphManager.GraphDrawMode.Trend Then Exit Sub

		pBefore = Me.picGraph.PointToClient(System.Windows.Forms.Control.MousePosition)

		' Any difference from the stored point counts as a move and hides the value label.
		If pBefore.X <> pAfter.X Or pBefore.Y <> pAfter.Y Then
			'The cursor moved. hide any displayed graph data
			If lblGraphVal.Visible Then lblGraphVal.Visible = False
		End If

		' The lookup timer starts only in the inner 90% of the picture box. For example, a width
		' of 400 gives X from 20 to 380. Outside that band the value label is hidden and no timer
		' is started.
		If (Me.picGraph.Width * 0.05 <= pBefore.X And pBefore.X <= Me.picGraph.Width * 0.95) And (Me.picGraph.Height * 0.05 <= pBefore.Y And pBefore.Y <= Me.picGraph.Height * 0.95) Then
			If Not tmrLookUp.Enabled Then
				tmrLookUp.Enabled = True
			End If
		Else
			If lblGraphVal.Visible Then
				lblGraphVal.Visible = False
			End If
		End If
	End Sub

	Private Sub tmrKill_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrKill.Tick
		'When the user clicks on title bar, the system kills the window.
		'This is to delay the close so the user can not close the window
		'by clicking on the title bar.  They must use the 'X' on the form.

		tmrKill.Enabled = False

		'Note: When form is unloaded via the title bar system control box,
		'      the form can still be called.  If form is unloaded by Me.Close,
		'      form and all openned parent ... children forms must be closed
		'      before the window can be called again.

		Me.Close()

		' After this form closes, the section selector is focused if it already exists. Otherwise
		' a new one is created under fmMain for the same data IDs and patient.
		If bDispSelSection Then
			bDispSelSection = False
			If Not fmChgSelSection Is Nothing Then
				fmChgSelSection.Focus()
			Else
				fmChgSelSection = New frmChgSelSection()
				fmChgSelSection.MdiParent = fmMain
				fmChgSelSection.SetDataID = _DataID
				fmChgSelSection.SetPatientInfo = _PatientName
				fmChgSelSection.SetParent = Nothing
				fmChgSelSection.Show()
				fmChgSelSection.WindowState = FormWindowState.Normal
			End If
		End If
	End Sub

	Private Function DispSprRowData( _
	 ByVal bDspOsc As Boolean, _
	 ByVal vasTemp As FarPoint.Win.Spread.FpSpread, _
	 ByVal tDataS() As ControlDB.clsMeasSub.tMeasSub, _
	 ByVal nCnt As Integer, _
	 ByRef nSum As Integer, _
	 ByVal sMach As String) As Boolean

		'Display one row of data

		Try
			' False shows the auscultatory (K) values and True shows the oscillometric (O) values.
			If Not (bDspOsc) Then
				'Display KORO info
				With vasTemp.ActiveSheet
					' nSum is ByRef. On entry it is the row to write, and after a successful call
					' it is the next free row. The sheet grows by one row per call.
					.RowCount = nSum + 1
					.SetRowHeight(nSum, 17)
					.SetRowSizeable(nSum, False)
					.SetText(nSum, 0, ChgDateFormatToString(tDataS(nCnt).MeasDateTime, sLang, sArea, True, True, False))
					' A nonzero error code replaces the value columns with "---". Val of
					' non-numeric text is 0, so such text counts as no error.
					If Val(tDataS(nCnt).KError) = 0 Then
						.SetText(nSum, 1, CStr(tDataS(nCnt).KSys))
						.SetText(nSum, 2, CStr(tDataS(nCnt).KDia))
						.SetText(nSum, 3, CStr(tDataS(nCnt).KMap))
						.SetText(nSum, 4, CStr(tDataS(nCnt).KPul))
						.SetText(nSum, 5, Format(tDataS(nCnt).KDP, "##0.0"))
					Else
						.SetText(nSum, 1, "---")
						.SetText(nSum, 2, "---")
						.SetText(nSum, 3, "---")
						.SetText(nSum, 4, "---")
						.SetText(nSum, 5, "---")
					End If
					.SetText(nSum, 6, GetEventContent(sMach, tDataS(nCnt).KEcode))
					.SetText(nSum, 7, rm.GetString("L2003"))
					.SetText(nSum, 8, tDataS(nCnt).KError)
					' Column 9 takes 1 for excluded and 0 for included.
					.SetValue(nSum, 9, IIf(tDataS(nCnt).Exclude = True, CObj(1), CObj(0)))
					' Column 10 is the only column whose edits vasMeas2_Change saves back.
					.SetText(nSum, 10, tDataS(nCnt).Comment)
					' vasMeas2_Change reads this ID back to find the MeasSub record.
					.SetText(nSum, 11, CStr(tDataS(nCnt).ID))
					' nSum advances only after the whole row is written, so a failure leaves it
					' unchanged.
					nSum = nSum + 1
				End With
			Else
				'Display Oscillometry info
				If bDspOsc = True Then
					With vasTemp.ActiveSheet
						.RowCount = nSum + 1
						.SetRowHeight(nSum, 17)
						.SetRowSizeable(nSum, False)
						.SetText(nSum, 0, ChgDateFormatToString(tDataS(nCnt).MeasDateTime, sLang, sArea, True, True, False))
						If Val(tDataS(nCnt).OError) = 0 Then
							.SetText(nSum, 1, CStr(tDataS(nCnt).OSys))
							.SetText(nSum, 2, CStr(tDataS(nCnt).ODia))
							.SetText(nSum, 3, CStr(tDataS(nCnt).OMap))
							.SetText(nSum, 4, CStr(tDataS(nCnt).OPul))
							.SetText(nSum, 5, Format(tDataS(nCnt).ODP, "##0.0"))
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
						.SetValue(nSum, 9, IIf(tDataS(nCnt).Exclude = True, CObj(1), CObj(0)))
						.SetText(nSum, 10, tDataS(nCnt).Comment)
						.SetText(nSum, 11, CStr(tDataS(nCnt).ID))
						nSum = nSum + 1
					End With
				End If
			End If

			DispSprRowData = True
			Exit Function
		Catch ex As Exception
			MsgBox("frmDspGraph:DispSprRowData:" & ex.Message, MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, rm.GetString("C4"))
			DispSprRowData = False
		End Try
	End Function

	Private Function CopyRowMeasToGraph( _
	 ByVal bDspOsc As Boolean, _
	 ByRef GraphData() As clsGraphManager.GraphDrawData, _
	 ByVal MeasData As ControlDB.clsMeasSub.tMeasSub) As Boolean
		'Copy one row of ausculatory and oscillometry measurements

		Dim nCnt As Integer

		Try
			' The array grows by one element per call, and Nothing becomes a single element at
			' index 0.
			If GraphData Is Nothing Then
				ReDim Preserve GraphData(0)
			Else
				ReDim Preserve GraphData(UBound(GraphData) + 1)
			End If

			If Not bDspOsc Then
				nCnt = UBound(GraphData)

				GraphData(nCnt).dtMeasDate = MeasData.MeasDateTime
				GraphData(nCnt).bExclude = MeasData.Exclude
				GraphData(nCnt).iSYS = MeasData.KSys
				GraphData(nCnt).iDIA = MeasData.KDia
				GraphData(nCnt).iMAP = MeasData.KMap
				GraphData(nCnt).iPR = MeasData.KPul
				GraphData(nCnt).sDP = MeasData.KDP
				' A non-numeric error code throws here. The element is already appended, and the
				' function returns False.
				GraphData(nCnt).iError = CInt(MeasData.KError)
				GraphData(nCnt).sComments = MeasData.Comment
				'bManual
				GraphData(nCnt).bManual = IIf((MeasData.KEcode And 16) = 16, True, False)

			Else
				If bDspOsc = True Then

					nCnt = UBound(GraphData)

					GraphData(nCnt).dtMeasDate = MeasData.MeasDateTime
					GraphData(nCnt).bExclude = MeasData.Exclude
					GraphData(nCnt).iSYS = MeasData.OSys
					GraphData(nCnt).iDIA = MeasData.ODia
					GraphData(nCnt).iMAP = MeasData.OMap
					GraphData(nCnt).iPR = MeasData.OPul
					GraphData(nCnt).sDP = MeasData.ODP
					GraphData(nCnt).iError = CInt(MeasData.OError)
					GraphData(nCnt).sComments = MeasData.Comment
					'bManual
					GraphData(nCnt).bManual = IIf((MeasData.OEcode And 16) = 16, True, False)
				End If
			End If

			CopyRowMeasToGraph = True
			Exit Function

		Catch ex As Exception
			MsgBox("frmDspGraph:CopyRowMeasToGraph:" & ex.Message, MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, rm.GetString("C4"))
			CopyRowMeasToGraph = False
		End Try
	End Function

	Private Sub CalcAndDispAverages()
		'This function does the calculation for the avg
		'data displayed on the screen.  After Calculating,
		'this function displays the avg data.

		Dim dtMin As Date
		Dim i As Integer
		Dim nCnt As Integer

		Try
			'The following sub calculates the averages
			Call CalcAverages(_MeasData, _MeasMain(0).StartAll, _AveData, _GraphStdVal, chkException.Checked, nPeriodAll)
			' Nothing means there are no averages, and the table is left unchanged.
			If _AveData Is Nothing Then Exit Sub

			dtMin = _MeasMain(0).StartAll

			'Dispaly the average data
			With spdAve
				.SuspendLayout()
				.ActiveSheet.RowCount = 0
				For i = 0 To UBound(_AveData)
					.ActiveSheet.RowCount = nCnt + 1
					.ActiveSheet.SetRowHeight(nCnt, 17)
					.ActiveSheet.SetRowSizeable(nCnt, False)
					' The date comes from StartAll plus i hours, while the hour range comes from
					' iTime. For example, iTime 7 gives "07:00 - 07:59".
					.ActiveSheet.SetText(nCnt, 0, ChgDateFormatToString(DateAdd(Microsoft.VisualBasic.DateInterval.Hour, i, dtMin), sLang, sArea, False, False, False) & " " & Format(_AveData(i).iTime, "00") & ":00 - " & Format(_AveData(i).iTime, "00") & ":59")
					.ActiveSheet.SetText(nCnt, 1, _AveData(i).iNum.ToString())
					' An hour with no readings shows its count of 0 and dashes instead of
					' averages.
					If _AveData(i).iNum > 0 Then
						.ActiveSheet.SetText(nCnt, 2, _AveData(i).iSYS.ToString())
						.ActiveSheet.SetText(nCnt, 3, _AveData(i).iDIA.ToString())
						.ActiveSheet.SetText(nCnt, 4, _AveData(i).iMAP.ToString())
						.ActiveSheet.SetText(nCnt, 5, _AveData(i).iPR.ToString())
					Else
						.ActiveSheet.SetText(nCnt, 2, "---")
						.ActiveSheet.SetText(nCnt, 3, "---")
						.ActiveSheet.SetText(nCnt, 4, "---")
						.ActiveSheet.SetText(nCnt, 5, "---")
					End If
					nCnt = nCnt + 1
				Next i
				.ResumeLayout()
			End With
		Catch ex As Exception
			MsgBox("frmDspGraph:CalcAndDispAverages:" & ex.Message, MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, rm.GetString("C4"))
		End Try
	End Sub

End Class
