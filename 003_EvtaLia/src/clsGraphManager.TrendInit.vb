' Draws the static frame of a trend chart onto the shared graphics surface gr: shaded sleep
' periods, dotted grid lines, left and optional right value scales, time-axis labels,
' analysis-range bars and a legend. Pixel sizes come from the iX by iY drawing area minus the
' Margin_* values, and scales come from _GraphDrawInfo, whose X1_Low is the start hour and X1_Max
' the span in hours. Date strings are parsed with the culture built from sLang and sArea and the
' pattern from ChgDateFormatNo plus a time part. Sleep shading is painted first so grid, text and
' bars lie on top of it.
Option Strict Off
Option Explicit On

Imports ControlDB
Imports CommABPM
Imports System.Text
Partial Public Class clsGraphManager

	'------------------------------------------------------------------------------------------------------------------------
	'グラフ機能
	'------------------------------------------------------------------------------------------------------------------------
	'***************
	' Variables    *
	'***************
	'****************************************************************
	'*  概要  ：包括レポートのグラフ描画
	'*  備 考  ：
	'****************************************************************
	Private Sub Init_Trend(ByVal iX As Integer, ByVal iY As Integer, Optional ByVal sStartDate As String = "", Optional ByVal sAnalizeSta As String = "", Optional ByVal nAnalizeHourA As Integer = 0, Optional ByVal nAnalizeHourP As Integer = 0, Optional ByVal sRiseTime As String = "", Optional ByVal sBedTime As String = "", Optional ByVal sSt As String = "")
		' グラフの生成を行います
		' iX - グラフ描画領域の幅
		' iY - グラフ描画領域の高さ

		Dim bFound As Boolean
		Dim i As Integer
		Dim X1 As Integer
		Dim Y1 As Integer
		Dim DateTime As Date
		Dim fFont As New System.Drawing.Font("Microsoft Sans Serif", 8)
		Dim fFont1 As New System.Drawing.Font("Microsoft Sans Serif", 7)


		Dim halfpen As Pen
		Dim axispen As Pen
		Dim bppen As Pen
		Dim pulsepen As Pen
		Dim sleeppen As Pen
		Dim gridpen As Pen
		Dim fullpen As Pen

		Dim BedRect As New Rectangle

		Dim StringFmt As New Drawing.StringFormat
		Dim StringFmt2 As New Drawing.StringFormat
		Dim StringFmt3 As New Drawing.StringFormat

		Dim aloopmax As Integer
		Dim HourMarkNo As Integer

		Dim XSub As Integer
		Dim YSub As Integer


		Dim BedStartPt As Integer
		Dim BedEndPt As Integer

		Dim X As Integer
		Dim Y As Integer


		Dim DtSt As Date
		Dim CultureInf As System.Globalization.CultureInfo
		Dim sCultureName As String


		' Hatched blue brush that fullpen draws with, for both the full-analysis bar and its
		' legend swatch.
		Dim HatchFormat As New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Percent70, System.Drawing.Color.Blue, System.Drawing.Color.Transparent)

		halfpen = New Pen(Color.Black, 1)
		axispen = New Pen(Color.Black, 1)
		bppen = New Pen(Color.Blue, 6)
		pulsepen = New Pen(Color.Red, 6)
		' Same AntiqueWhite colour as the sleep-area fill, so the legend swatch matches the
		' shading.
		sleeppen = New Pen(Color.AntiqueWhite, 6)
		fullpen = New Pen(HatchFormat, 6)
		gridpen = New Pen(Color.DarkGray, 0.5)

		Try

			' Builds a culture name such as "en-US" from sLang, adding "-" and sArea only when
			' sArea is not empty.
			sCultureName = sLang & IIf(Not (sArea = ""), "-" & sArea, "")
			CultureInf = New System.Globalization.CultureInfo(sCultureName, True)
			If sSt <> "" Then
				' sSt only sets the date base used for the date labels; if neither sSt nor
				' sStartDate is given, DtSt keeps the default Date value.
				DtSt = Date.ParseExact(sSt, ChgDateFormatNo(sLang, sArea) & " HH:mm:ss", CultureInf, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
			End If
			If sStartDate <> "" Then
				' sStartDate overrides sSt and also moves the chart's start hour X1_Low to the
				' hour of that date.
				DtSt = Date.ParseExact(sStartDate, ChgDateFormatNo(sLang, sArea) & " HH:mm:ss", CultureInf, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
				_GraphDrawInfo.X1_Low = DtSt.Hour
			End If

			' フォーマット中心をセット
			StringFmt.Alignment = StringAlignment.Center
			StringFmt2.Alignment = StringAlignment.Far
			StringFmt3.Alignment = StringAlignment.Near

			'グラフ領域の実表示サイズをセット
			YSub = iY - (Margin_Top + Margin_Bottom)
			' Plot area inside the margins; every shaded rectangle is scaled against these sizes.
			XSub = iX - (Margin_Left + Margin_Right)

			'就床時間領域の描画
			If Not (sRiseTime = "" Or sBedTime = "") Then
				' -1 means no bed-time (start) or rise-time (end) minute is pending.
				BedStartPt = -1
				BedEndPt = -1


				' Walks every minute of the shown span, counted from midnight of the start day
				' with X1_Low truncated to a whole hour, the end minute included; hours past 24
				' are folded back with Mod 24 when compared with the clock times.
				For i = CInt((Int(_GraphDrawInfo.X1_Low)) * 60) To CInt((Int(_GraphDrawInfo.X1_Low + _GraphDrawInfo.X1_Max)) * 60)
					' If the rise time is met before any bed or rise time, the chart begins during
					' sleep, so the area from the left edge up to that minute is filled.
					If bFound = False And Int(i / 60) Mod 24 = Hour(CDate(sRiseTime)) And i Mod 60 = Minute(CDate(sRiseTime)) Then
						BedRect.X = Margin_Left
						BedRect.Y = Margin_Top
						' Width is the hours elapsed since X1_Low scaled to the plot width; e.g.
						' X1_Low 20, X1_Max 24, rise at minute 1830 (06:30 next day) gives (30.5 -
						' 20) / 24 * XSub.
						BedRect.Width = ((i / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * XSub
						BedRect.Height = YSub
						gr.FillRectangle(Drawing.Brushes.AntiqueWhite, BedRect)
						bFound = True
					End If

					' A bed-time minute opens a sleep period; another bed time before any rise
					' replaces it.
					If Int(i / 60) Mod 24 = Hour(CDate(sBedTime)) And i Mod 60 = Minute(CDate(sBedTime)) Then
						BedStartPt = i
						If bFound = False Then
							bFound = True
						End If
					End If
					If Int(i / 60) Mod 24 = Hour(CDate(sRiseTime)) And i Mod 60 = Minute(CDate(sRiseTime)) Then
						BedEndPt = i
						If bFound = False Then
							bFound = True
						End If
					End If

					' Fills one bed-to-rise period once both ends are known and the rise comes
					' later, then clears both for the next night. E.g. X1_Low 20, X1_Max 24, bed
					' 23:00 (minute 1380), rise 06:30 (minute 1830): X = Margin_Left + 3/24 *
					' XSub, width 7.5/24 * XSub.
					If BedStartPt <> -1 And BedEndPt <> -1 And BedStartPt < BedEndPt Then
						BedRect.X = Margin_Left + ((BedStartPt / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * XSub
						BedRect.Y = Margin_Top
						BedRect.Width = ((BedEndPt - BedStartPt) / 60) / _GraphDrawInfo.X1_Max * XSub
						BedRect.Height = YSub
						gr.FillRectangle(Drawing.Brushes.AntiqueWhite, BedRect)
						BedStartPt = -1
						BedEndPt = -1
					End If

				Next
				' A bed time with no rise time after it is shaded through to the right end of the
				' span.
				If BedStartPt <> -1 Then
					BedRect.X = Margin_Left + ((BedStartPt / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * XSub
					BedRect.Y = Margin_Top
					BedRect.Width = ((_GraphDrawInfo.X1_Low + _GraphDrawInfo.X1_Max) - (BedStartPt / 60)) / _GraphDrawInfo.X1_Max * XSub
					BedRect.Height = YSub
					gr.FillRectangle(Drawing.Brushes.AntiqueWhite, BedRect)
					BedStartPt = -1
					BedEndPt = -1
				End If


				bFound = False
				BedStartPt = -1
				BedEndPt = -1
				For i = CInt((Int(_GraphDrawInfo.X1_Low)) * 60) To CInt((Int(_GraphDrawInfo.X1_Low + _GraphDrawInfo.X1_Max)) * 60)
					If bFound = False And Int(i / 60) Mod 24 = Hour(CDate(sBedTime)) And i Mod 60 = Minute(CDate(sBedTime)) Then
						BedRect.X = Margin_Left
						BedRect.Y = Margin_Top
						BedRect.Width = ((i / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * XSub
						bFound = True
					End If

					If Int(i / 60) Mod 24 = Hour(CDate(sRiseTime)) And i Mod 60 = Minute(CDate(sRiseTime)) Then
						BedStartPt = i
						If bFound = False Then
							bFound = True
						End If
					End If
					If Int(i / 60) Mod 24 = Hour(CDate(sBedTime)) And i Mod 60 = Minute(CDate(sBedTime)) Then
						BedEndPt = i
						If bFound = False Then
							bFound = True
						End If
					End If

					If BedStartPt <> -1 And BedEndPt <> -1 And BedStartPt < BedEndPt Then
						BedRect.X = Margin_Left + ((BedStartPt / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * XSub
						BedRect.Y = Margin_Top
						BedRect.Width = ((BedEndPt - BedStartPt) / 60) / _GraphDrawInfo.X1_Max * XSub
						BedStartPt = -1
						BedEndPt = -1
					End If

				Next

				If _GraphDrawInfo.X1_Max <> 12 And (BedEndPt <> -1 Or BedStartPt <> -1) Then
					BedRect.X = Margin_Left + ((BedStartPt / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * XSub
					BedRect.Y = Margin_Top
					BedRect.Width = ((_GraphDrawInfo.X1_Low + _GraphDrawInfo.X1_Max) - (BedStartPt / 60)) / _GraphDrawInfo.X1_Max * XSub
					BedStartPt = -1
					BedEndPt = -1
				End If
			End If

			'目盛りの描画(Y方向：縦軸)
			Dim i2 As Integer

			' Ten horizontal divisions; row 0 is the top line, labelled with Y1_Max, and each
			' lower row drops by a tenth of the Y1 range.
			i2 = 10
			gridpen.DashStyle = Drawing.Drawing2D.DashStyle.Dot

			For i = 0 To i2 - 1
				Y = Margin_Top + (iY - (Margin_Top + Margin_Bottom)) / i2 * i
				gr.DrawLine(gridpen, Margin_Left, Y, iX - Margin_Right, Y)
				' Left labels are right-aligned 3 px left of the axis; e.g. Y1_Low 0, Y1_Max 200:
				' row 3 reads 0 + 20 * 7 = 140.
				gr.DrawString(Format(_GraphDrawInfo.Y1_Low + ((_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low) / 10) * (i2 - i), "##0"), fFont, Drawing.Brushes.Black, Margin_Left - 3, Y - 5, StringFmt2)
				' When SelectData(4) is set, a second scale from Y2_Low to Y2_Max with one decimal
				' is written right of the plot.
				If _GraphDrawInfo.SelectData(4) Then
					gr.DrawString(Format(_GraphDrawInfo.Y2_Low + ((_GraphDrawInfo.Y2_Max - _GraphDrawInfo.Y2_Low) / 10) * (i2 - i), "##0.0"), fFont, Drawing.Brushes.Black, iX - Margin_Right + 3, Y - 5)
				End If
			Next i

			' The loop stops at row 9, so the bottom value is written here on the lower axis line.
			gr.DrawString(Format(_GraphDrawInfo.Y1_Low, "##0"), fFont, Drawing.Brushes.Black, Margin_Left - 3, iY - Margin_Bottom - 5, StringFmt2)
			If _GraphDrawInfo.SelectData(4) Then
				gr.DrawString(Format(_GraphDrawInfo.Y2_Low, "##0.0"), fFont, Drawing.Brushes.Black, iX - Margin_Right + 3, iY - Margin_Bottom - 5)
			End If


			'目盛りの描画(X方向：横軸)

			HourMarkNo = CInt(_GraphDrawInfo.X1_Max)

			' Chooses the time-label style from the span in hours: up to 48 shows hour of day, up
			' to 840 shows M/d at each midnight, up to 4320 only on days 1, 10 and 20, beyond that
			' only on day 1.
			Select Case HourMarkNo
				Case Is <= 48
					aloopmax = 1 '目盛り数
				Case Is <= 840 '約35日間分まで
					aloopmax = 2
				Case Is <= 4320
					aloopmax = 3
				Case Else
					aloopmax = 4
			End Select

			For i = 1 To HourMarkNo

				' One vertical division per hour; the last grid line is skipped because the right
				' axis is drawn there.
				X = Margin_Left + (iX - (Margin_Right + Margin_Left)) / HourMarkNo * i

				If (i < HourMarkNo) Then
					gr.DrawLine(gridpen, X, Margin_Top, X, iY - Margin_Bottom)
				End If
				' X1 becomes the hour of day for label i while Y1 keeps the unwrapped count; e.g.
				' X1_Low 20, i = 5 gives Y1 25 and X1 1.
				X1 = CInt(_GraphDrawInfo.X1_Low + i)
				Y1 = X1

				If X1 >= 24 Then
					X1 = X1 - (24 * (X1 \ 24))
				End If

				Select Case aloopmax
					Case 1
						gr.DrawString(CStr(X1), fFont, Drawing.Brushes.Black, X, iY - Margin_Bottom + 20, StringFmt)
					Case 2
						' Midnight is tested on the unwrapped hour count, while the date text
						' comes from DtSt plus i hours.
						If Y1 Mod 24 = 0 Then
							gr.DrawString(Format(DateAdd(DateInterval.Hour, i, DtSt), "M/d"), fFont, Drawing.Brushes.Black, X, iY - Margin_Bottom + 20, StringFmt)
						End If
					Case 3
						' The moment DtSt plus i hours must fall exactly at midnight of a listed
						' day for a label to be drawn.
						DateTime = DateAdd(DateInterval.Hour, i, DtSt)
						Select Case DateTime.Day
							Case 1, 10, 20
								If DateTime.Hour = 0 And DateTime.Minute = 0 And DateTime.Second = 0 Then
									gr.DrawString(Format(DateAdd(DateInterval.Hour, i, DtSt), "M/d"), fFont, Drawing.Brushes.Black, X, iY - Margin_Bottom + 20, StringFmt)
								End If
							Case Else
						End Select
					Case 4
						DateTime = DateAdd(DateInterval.Hour, i, DtSt)
						Select Case DateTime.Day
							Case 1
								If DateTime.Hour = 0 And DateTime.Minute = 0 And DateTime.Second = 0 Then
									gr.DrawString(Format(DateAdd(DateInterval.Hour, i, DtSt), "M/d"), fFont, Drawing.Brushes.Black, X, iY - Margin_Bottom + 20, StringFmt)
								End If
							Case Else
						End Select
				End Select

			Next i

			'開始アンダー
			If aloopmax = 1 Then
				' In hour mode the start hour is written under the left axis, since the loop
				' labels from i = 1.
				gr.DrawString(_GraphDrawInfo.X1_Low, fFont, Drawing.Brushes.Black, Margin_Left, iY - Margin_Bottom + 20, StringFmt)
			End If

			'目盛りの描画(グラフ外枠部分)
			gr.DrawLine(axispen, Margin_Left, Margin_Top, Margin_Left, iY - Margin_Bottom)
			gr.DrawLine(axispen, Margin_Left, iY - Margin_Bottom, iX - Margin_Right, iY - Margin_Bottom)
			gr.DrawLine(axispen, iX - Margin_Right, Margin_Top, iX - Margin_Right, iY - Margin_Bottom)

			'完全解析領域
			If (Not (nAnalizeHourA = 0)) And (Not (X1 = -1)) Then
				Dim ptALeft As Single
				Dim ptARight As Single
				Dim ptATop As Single
				Dim ptABottom As Single
				ptALeft = Margin_Left + (iX - (Margin_Right + Margin_Left)) / HourMarkNo * 0
				ptATop = iY - Margin_Bottom + 8
				ptARight = Margin_Left + (iX - (Margin_Right + Margin_Left)) / HourMarkNo * nAnalizeHourA
				ptABottom = iY - Margin_Bottom + 8
				gr.DrawLine(fullpen, ptALeft, ptATop, ptARight, ptABottom)
			End If

			'部分解析領域
			If (Not (nAnalizeHourP = 0)) And (Not (X1 = -1)) Then
				Dim ptPLeft As Single
				Dim ptPRight As Single
				Dim ptPTop As Single
				Dim ptPBottom As Single
				Dim dtDataSt As Date
				Dim dtAnalizeSta As Date
				' Needs both sStartDate and sAnalizeSta in the parsed format; a failed parse
				' throws into the Catch. The red bar, 16 px below the axis, starts at the DateDiff
				' hour count between the two dates and spans nAnalizeHourP divisions.
				dtDataSt = Date.ParseExact(sStartDate, ChgDateFormatNo(sLang, sArea) & " HH:mm:ss", CultureInf, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
				dtAnalizeSta = Date.ParseExact(sAnalizeSta, ChgDateFormatNo(sLang, sArea) & " HH:mm:ss", CultureInf, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
				ptPLeft = Margin_Left + (iX - (Margin_Right + Margin_Left)) / HourMarkNo * (DateDiff(DateInterval.Hour, dtDataSt, dtAnalizeSta))
				ptPTop = iY - Margin_Bottom + 16
				ptPRight = Margin_Left + (iX - (Margin_Right + Margin_Left)) / HourMarkNo * ((DateDiff(DateInterval.Hour, dtDataSt, dtAnalizeSta)) + nAnalizeHourP)
				ptPBottom = iY - Margin_Bottom + 16
				gr.DrawLine(pulsepen, ptPLeft, ptPTop, ptPRight, ptPBottom)
			End If

			'グラフ描画
			'血圧凡例の描画
			gr.DrawString("BP(mmHg)", fFont, Drawing.Brushes.Black, 3, 5)
			gr.DrawString("PULSE(bpm)", fFont, Drawing.Brushes.Black, 3, 18)
			If _GraphDrawInfo.SelectData(4) Then
				gr.DrawString("DP(x1000)", fFont, Drawing.Brushes.Black, iX - Margin_Right, 18, StringFmt)
			End If
			If (Not (sRiseTime = "")) And (Not (sBedTime = "")) Then
				gr.DrawLine(sleeppen, iX - Margin_Right - 170, Margin_Top - 30, iX - Margin_Right - 130, Margin_Top - 30)
				gr.DrawString("SLEEP", fFont1, Drawing.Brushes.Black, iX - Margin_Right - 126, Margin_Top - 36)
			End If
			If (Not (nAnalizeHourA = 0)) And (Not (X1 = -1)) Then
				gr.DrawLine(fullpen, iX - Margin_Right - 170, Margin_Top - 20, iX - Margin_Right - 130, Margin_Top - 20)
				gr.DrawString("FULL ANALYSIS", fFont1, Drawing.Brushes.Black, iX - Margin_Right - 126, Margin_Top - 26)
			End If

			If Not (nAnalizeHourP = 0) And Not (X1 = -1) Then
				gr.DrawLine(pulsepen, iX - Margin_Right - 170, Margin_Top - 10, iX - Margin_Right - 130, Margin_Top - 10)
				gr.DrawString("PARTIAL ANALYSIS", fFont1, Drawing.Brushes.Black, iX - Margin_Right - 126, Margin_Top - 16)
			End If

			'X軸単位描画
			Select Case aloopmax
				Case 1
					gr.DrawString("(h)", fFont, Drawing.Brushes.Black, iX - Margin_Right + 8, iY - Margin_Bottom + 20)
				Case 2, 3, 4
					gr.DrawString("(m/d)", fFont, Drawing.Brushes.Black, iX - Margin_Right + 8, iY - Margin_Bottom + 20)
			End Select

		Catch ex As Exception
			' Any failure stops the rest of the drawing and is shown with resource string C4 as
			' the caption.
			MsgBox("clsGraphManager:Init_Trend:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
		Finally
			' Runs on success and failure alike, releasing every font, pen, brush and string
			' format created at the top of the method.
			fFont.Dispose()
			fFont1.Dispose()
			halfpen.Dispose()
			axispen.Dispose()
			bppen.Dispose()
			pulsepen.Dispose()
			sleeppen.Dispose()
			fullpen.Dispose()
			gridpen.Dispose()
			HatchFormat.Dispose()
			StringFmt.Dispose()
			StringFmt2.Dispose()
			StringFmt3.Dispose()
		End Try
	End Sub
End Class
