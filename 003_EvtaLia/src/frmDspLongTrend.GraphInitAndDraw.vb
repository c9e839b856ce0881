' Renders the long-term trend chart into an off-screen bitmap that picGraph displays, in two
' passes. Graph_Init builds a fresh bitmap with the axes, a dotted grid, value labels scaled from
' iSelectSpan, time labels chosen by the cmbX1 view mode, the full and partial analysis bars, and
' a legend, then swaps it into the picture box. Graph_Draw then paints the measurement series from
' tDrawData onto that same bmpCanvas, so it needs the bitmap Graph_Init created. Both methods read
' the shared iSelectSpan ranges, Margin, cmbX1 and the series check boxes. Both also reserve the
' same 50-pixel label strip under the plot.
Imports System.Drawing.Drawing2D
Imports System.Globalization

Partial Public Class frmDspLongTrend
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' StartDate is the left edge of the time axis. dtAll and dtPart are the starts of the full and
    ''' partial analysis windows, and nAnalizeHourA and nAnalizeHourP are their lengths in hours. A
    ''' length of 0, the default, suppresses that bar.
    ''' </summary>
    Private Sub Graph_Init(ByVal StartDate As DateTime, ByVal dtAll As DateTime, ByVal dtPart As DateTime, Optional ByVal nAnalizeHourA As Integer = 0, Optional ByVal nAnalizeHourP As Integer = 0)

        '描画オブジェクトの生成
        Dim fontMain As New Font("Microsoft Sans Serif", 9)
        Dim fontSub As New Font("Microsoft Sans Serif", 7)
        ' A blue 70 percent hatch on a transparent background makes the full-analysis bar and its
        ' legend sample look dotted, so they stand apart from the solid red partial bar.
        Dim HatchBrushX As New HatchBrush(HatchStyle.Percent70, Color.Blue, Color.Transparent)
        Dim penSelA As New Pen(HatchBrushX, 6)
        Dim penSelP As New Pen(Color.Red, 6)
        Dim penAxis As New Pen(Color.Black, 1)
        Dim penPartial As New Pen(Color.DarkGray, 0.5)
        ' These pixels below the horizontal axis hold the analysis bars (at +8 and +16) and two
        ' rows of time labels (at +18 and +30). Graph_Draw declares the same value, so the two
        ' methods must change it together.
        Dim VCap As Integer = 50    '下部の文字領域
        Dim CanvasWidth As Integer = picGraph.Size.Width
        Dim CanvasHeight As Integer = picGraph.Size.Height
        Dim grpCanvas As Graphics
        Dim ctInfo As CultureInfo
        Dim sLCID As String

        ' The culture name is sLang, with a hyphen and sArea appended only when sArea is set. The
        ' CultureInfo constructor runs before the Try block, so an exception from it is not
        ' handled by this method's message box.
        sLCID = sLang & IIf(sArea <> "", "-" & sArea, "")
        ctInfo = New CultureInfo(sLCID, True)

        Try
            ' The previous bitmap is kept until the new one is assigned to picGraph.Image and is
            ' disposed only after that, so the picture box never paints a disposed image.
            Dim bmpOld As Image = bmpCanvas
            bmpCanvas = New Bitmap(picGraph.Size.Width, picGraph.Size.Height)
            grpCanvas = Graphics.FromImage(bmpCanvas)
            With grpCanvas
                .Clear(Color.White)
                .DrawLine(penAxis, Margin, Margin, Margin, CanvasHeight - VCap)                 'LBP軸
                .DrawLine(penAxis, Margin, CanvasHeight - VCap, CanvasWidth - Margin, CanvasHeight - VCap)    '横軸
                .DrawLine(penAxis, CanvasWidth - Margin, Margin, CanvasWidth - Margin, CanvasHeight - VCap)   'RBP軸

                '目盛りの表示
                Dim YMesuri As Integer  '目盛りの個数
                Dim XMesuri As Integer  '目盛りのX座標
                Dim YWork As Integer    '目盛りのY座標
                Dim i As Integer
                ' There are ten grid steps. The label formula below divides by the literal 10, so
                ' changing this count also needs that divisor changed.
                YMesuri = 10
                penPartial.DashStyle = DashStyle.Dot

                'Ｙ軸の目盛り文字列
                Dim stringFormat As New StringFormat()
                stringFormat.Alignment = StringAlignment.Far
                ' Rows i = 0 to 9 run from the top (Margin) downward. Row 10 would coincide with
                ' the horizontal axis, whose label is drawn separately after the loop.
                For i = 0 To YMesuri - 1
                    ' The plot height is split evenly and the Double result is converted to
                    ' Integer. For example, a plot height of 300 puts rows at Margin + 0, 30, ...,
                    ' 270.
                    YWork = Margin + (CanvasHeight - (Margin + VCap)) / YMesuri * i
                    .DrawLine(penPartial, Margin, YWork, CanvasWidth - Margin, YWork)
                    ' Left labels run from iSelectSpan(1) at the top down toward iSelectSpan(2),
                    ' right-aligned at x = 37. For example, with a range of 40 to 240, row 0 reads
                    ' 40 + 20 * 10 = 240 and row 9 reads 60.
                    .DrawString(Format(iSelectSpan(2) + (iSelectSpan(1) - iSelectSpan(2)) / 10 * (YMesuri - i), "##0"), fontMain, Brushes.Black, 37, YWork - 5, stringFormat)
                    If chkDP.Checked = True Then
                        ' The right-hand DP scale uses iSelectSpan(4) as its minimum and
                        ' iSelectSpan(3) as its maximum, with one decimal place. It is drawn just
                        ' outside the right axis, and only when the DP series is shown.
                        .DrawString(Format(iSelectSpan(4) + (iSelectSpan(3) - iSelectSpan(4)) / 10 * (YMesuri - i), "##0.0"), fontMain, Brushes.Black, CanvasWidth - Margin + 3, YWork - 5)
                    End If
                Next

                ' The minimum value is labelled on the axis line itself, completing the ten labels
                ' from the loop.
                .DrawString(Format(iSelectSpan(2), "##0"), fontMain, Brushes.Black, 37, CanvasHeight - VCap - 5, stringFormat)
                If chkDP.Checked = True Then
                    .DrawString(Format(iSelectSpan(4), "##0.0"), fontMain, Brushes.Black, CanvasWidth - Margin + 3, CanvasHeight - VCap - 5)
                End If

                'Ｘ軸の目盛り文字列
                Dim XHour As Integer
                Dim sMidnightJudge As Integer
                Dim dwk As Date
                Dim DrawDay As Date            '月表示用
                Dim DayWork As Integer
                ' iSelectSpan(0) is the number of X divisions, and tick i sits at i/XHour of the
                ' plot width. The last tick falls on the right axis, so no grid line is drawn
                ' there.
                XHour = iSelectSpan(0)
                stringFormat.Alignment = StringAlignment.Near
                ' DrawDay holds the date of the last year label, starting at StartDate. A year is
                ' printed only at a tick whose year differs from it.
                DrawDay = StartDate
                For i = 1 To XHour
                    XMesuri = Margin + (CanvasWidth - (Margin + Margin)) / XHour * i
                    If i < XHour Then .DrawLine(penPartial, XMesuri, Margin, XMesuri, CanvasHeight - VCap)

                    ' In the hourly views, each tick is one hour after StartDate's hour, wrapped
                    ' into 0 to 23.
                    If cmbX1.SelectedIndex = 0 Or cmbX1.SelectedIndex = 1 Then
                        DayWork = StartDate.Hour + i
                        sMidnightJudge = 0
                        If DayWork >= 24 Then
                            ' sMidnightJudge counts the whole days passed. For example, a start
                            ' hour of 20 with i = 4 gives 24, so the tick reads 0 and the upper
                            ' row shows StartDate plus one day, in the format ChgDateFormatNo
                            ' returns for sLang and sArea.
                            sMidnightJudge = DayWork \ 24
                            DayWork = DayWork - 24 * (DayWork \ 24)
                        End If
                        .DrawString(DayWork, fontMain, Brushes.Black, XMesuri, CanvasHeight - VCap + 30, stringFormat)
                        If DayWork = 0 Then
                            .DrawString(StartDate.AddDays(sMidnightJudge).ToString(ChgDateFormatNo(sLang, sArea)), fontMain, Brushes.Black, XMesuri, CanvasHeight - VCap + 18, stringFormat)
                        End If
                    ElseIf cmbX1.SelectedIndex = 2 Then
                        ' In view 2, each tick is one day and every tick gets an MM/dd label.
                        dwk = StartDate.AddDays(i)
                        .DrawString(Format(dwk, "MM/dd"), fontMain, Brushes.Black, XMesuri, CanvasHeight - VCap + 30, stringFormat)
                        If i > 0 And dwk.Year <> DrawDay.Year Then
                            .DrawString(dwk.Year.ToString, fontMain, Brushes.Black, XMesuri, CanvasHeight - VCap + 18, stringFormat)
                            DrawDay = dwk
                        End If
                    ElseIf cmbX1.SelectedIndex = 3 Then
                        ' In view 3, each tick is one day but only every seventh tick is labelled.
                        dwk = StartDate.AddDays(i)
                        If (i Mod 7) = 0 Then
                            .DrawString(Format(dwk, "MM/dd"), fontMain, Brushes.Black, XMesuri, CanvasHeight - VCap + 30, stringFormat)
                            If i > 0 And dwk.Year <> DrawDay.Year Then
                                .DrawString(dwk.Year.ToString & "/", fontMain, Brushes.Black, XMesuri, CanvasHeight - VCap + 18, stringFormat)
                                DrawDay = dwk
                            End If
                        End If
                    ElseIf cmbX1.SelectedIndex = 4 Then
                        ' In view 4, only even ticks are labelled, each one month later than the
                        ' last (i \ 2), so two ticks span one month.
                        If (i Mod 2) = 0 Then
                            dwk = StartDate.AddMonths(i \ 2)
                            .DrawString(dwk.Month.ToString, fontMain, Brushes.Black, XMesuri, CanvasHeight - VCap + 30, stringFormat)
                            If i > 0 And dwk.Year <> DrawDay.Year Then
                                .DrawString(dwk.Year.ToString & "/", fontMain, Brushes.Black, XMesuri, CanvasHeight - VCap + 18, stringFormat)
                                DrawDay = dwk
                            End If
                        End If
                    Else
                        ' In the remaining views, each tick is one month after StartDate.
                        dwk = StartDate.AddMonths(i)
                        .DrawString(dwk.Month.ToString, fontMain, Brushes.Black, XMesuri, CanvasHeight - VCap + 30, stringFormat)
                        If i > 0 And dwk.Year <> DrawDay.Year Then
                            .DrawString(dwk.Year.ToString & "/", fontMain, Brushes.Black, XMesuri, CanvasHeight - VCap + 18, stringFormat)
                            DrawDay = dwk
                        End If
                    End If
                Next

                ' The loop starts at i = 1, so the origin gets no label there. Its time and date
                ' labels are drawn here at x = 40 instead, in the style of each view.
                Select Case cmbX1.SelectedIndex
                    Case 0, 1
                        'Ｘ軸の０時
                        .DrawString(Format(StartDate.Hour, ""), fontMain, Brushes.Black, 40, CanvasHeight - VCap + 30, stringFormat)
                        .DrawString(StartDate.ToString(ChgDateFormatNo(sLang, sArea)), fontMain, Brushes.Black, 40, CanvasHeight - VCap + 18, stringFormat)
                    Case 2, 3
                        .DrawString(Format(StartDate, "MM/dd"), fontMain, Brushes.Black, 40, CanvasHeight - VCap + 30, stringFormat)
                        .DrawString(StartDate.Year.ToString & "/", fontMain, Brushes.Black, 40, CanvasHeight - VCap + 18, stringFormat)
                    Case Else
                        .DrawString(StartDate.Month.ToString, fontMain, Brushes.Black, 40, CanvasHeight - VCap + 30, stringFormat)
                        .DrawString(StartDate.Year.ToString & "/", fontMain, Brushes.Black, 40, CanvasHeight - VCap + 18, stringFormat)
                End Select

                'サーチライン
                Dim XSpanMS As Long
                Dim XPos1 As Integer
                Dim XPos2 As Integer
                Dim YPos1 As Integer
                Dim YPos2 As Integer
                ' XSpanMS is the visible span in hours for each view (24, 48, 168, 840, 2160, 4320
                ' or 8640). It converts the analysis window times into pixels.
                Select Case cmbX1.SelectedIndex
                    Case 0
                        XSpanMS = 24
                    Case 1
                        XSpanMS = 48
                    Case 2
                        XSpanMS = 7 * 24
                    Case 3
                        XSpanMS = 35 * 24
                    Case 4
                        XSpanMS = 90 * 24
                    Case 5
                        XSpanMS = 180 * 24
                    Case Else
                        XSpanMS = 360 * 24
                End Select

                ' For the full-analysis bar, x = Margin + hours from StartDate times pixels per
                ' hour. For example, a 720-pixel plot in view 0 gives 30 pixels per hour, so dtAll
                ' 3 hours after StartDate with nAnalizeHourA = 6 spans Margin + 90 to Margin +
                ' 270.
                If nAnalizeHourA <> 0 Then
                    XPos1 = Margin + CInt(((CanvasWidth - Margin - Margin) / XSpanMS) * DateDiff(DateInterval.Hour, StartDate, dtAll))
                    YPos1 = CanvasHeight - VCap + 8
                    XPos2 = Margin + CInt(((CanvasWidth - Margin - Margin) / XSpanMS) * DateDiff(DateInterval.Hour, StartDate, DateAdd(DateInterval.Hour, nAnalizeHourA, dtAll)))
                    YPos2 = CanvasHeight - VCap + 8
                    .DrawLine(penSelA, XPos1, YPos1, XPos2, YPos2)
                End If
                ' The partial-analysis bar starts at dtPart and uses the same scaling, but sits
                ' one row lower at +16 so the two 6-pixel bars do not overlap.
                If nAnalizeHourP <> 0 Then
                    XPos1 = Margin + CInt(((CanvasWidth - Margin - Margin) / XSpanMS) * DateDiff(DateInterval.Hour, StartDate, dtPart))
                    YPos1 = CanvasHeight - VCap + 16
                    XPos2 = Margin + CInt(((CanvasWidth - Margin - Margin) / XSpanMS) * DateDiff(DateInterval.Hour, StartDate, DateAdd(DateInterval.Hour, nAnalizeHourP, dtPart)))
                    YPos2 = CanvasHeight - VCap + 16
                    .DrawLine(penSelP, XPos1, YPos1, XPos2, YPos2)
                End If

                .DrawString("BP(mmHg)", fontMain, Brushes.Black, 3, 5)
                .DrawString("PULSE(bpm)", fontMain, Brushes.Black, 3, 18)
                stringFormat.Alignment = StringAlignment.Near
                If chkDP.Checked = True Then
                    .DrawString("DP(x1000)", fontMain, Brushes.Black, CanvasWidth - Margin, 18, stringFormat)
                End If

                ' The hour unit suffix appears only in the hourly views 0 and 1.
                If cmbX1.SelectedIndex = 0 Or cmbX1.SelectedIndex = 1 Then
                    .DrawString("(h)", fontMain, Brushes.Black, CanvasWidth - Margin + 8, CanvasHeight - VCap + 30)
                End If

                '凡例表示
                .DrawLine(penSelA, CanvasWidth - Margin - 170, 20, CanvasWidth - Margin - 130, 20)
                ' The legend samples sit 130 to 170 pixels left of the right axis and use the same
                ' pens as the bars, so they match the bars' look.
                .DrawLine(penSelP, CanvasWidth - Margin - 170, 30, CanvasWidth - Margin - 130, 30)
                .DrawString("FULL ANALYSIS", fontSub, Brushes.Black, CanvasWidth - Margin - 126, 14)
                .DrawString("PARTIAL ANALYSIS", fontSub, Brushes.Black, CanvasWidth - Margin - 126, 24)
            End With
            picGraph.Image = bmpCanvas
            If bmpOld IsNot Nothing Then bmpOld.Dispose()
            picGraph.Refresh()        'Refresh:再描画

        Catch ex As Exception
            ' Any drawing error is reported together with the method name, and rm.GetString("C4")
            ' supplies the caption.
            MsgBox("frmDspLongTrend:Graph_Init:" & ex.Message, MsgBoxStyle.Exclamation, rm.GetString("C4"))
        Finally
            'Graph Dispose
            grpCanvas.Dispose()
            ' Fonts, pens and the brush are created on every call and released here. The bitmap is
            ' not disposed, because picGraph is now showing it.
            fontMain.Dispose()
            fontSub.Dispose()
            penSelA.Dispose()
            penSelP.Dispose()
            penAxis.Dispose()
            penPartial.Dispose()
            HatchBrushX.Dispose()
        End Try
    End Sub

    ' 描画：データ用
    Private Sub Graph_Draw(ByVal StartData As DateTime)

        'ライン描画オブジェクトの生成
        Dim penBP As New Pen(Color.Red, 1)
        ' penBP (red) draws SYS, penSys (blue) MAP, penDia (green) DIA and penDp (orange) DP.
        ' Pulse is drawn as gold dots instead of lines.
        Dim penSys As New Pen(Color.Blue, 1)
        Dim penDia As New Pen(Color.Green, 1)
        Dim penDp As New Pen(Color.Orange, 1)

        ' This is the timestamp of the last point drawn. It starts at Date's default value, and
        ' any later record with the same time is skipped.
        Dim dtPrev As Date
        Dim iWK As Integer

        ' CorrectUnit is the visible span in minutes, and stDate and edDate are its bounds. All
        ' three are set from the cmbX1 view below.
        Dim CorrectUnit As Integer
        Dim stDate As DateTime
        Dim edDate As DateTime
        Dim grpCanvas As Graphics

        'プリセットの値
        Dim CanvasWidth As Integer = picGraph.Size.Width
        Dim CanvasHeight As Integer = picGraph.Size.Height
        Dim VCap As Integer = 50    '下部の文字領域

        Try
            'Graph Create 
            grpCanvas = Graphics.FromImage(bmpCanvas)
            With grpCanvas
                ' These hold each series' Y pixel at the current point. A value of 0 means the
                ' series is not shown, which suppresses its connecting line.
                Dim pLastSys As Integer
                Dim pLastDia As Integer
                Dim pLastPR As Integer
                Dim pLastMAP As Integer
                Dim pLastDP As Integer
                ' nMeasX and the nMeas values hold the previous point's pixel position. They start
                ' at 0, so the first point gets no line unless a left-edge value was computed.
                Dim nMeasX As Integer
                Dim nMeasSys As Integer
                Dim nMeasDia As Integer
                Dim nMeasMAP As Integer
                Dim nMeasPR As Integer
                Dim nMeasDP As Integer
                Dim CorrectHour As Long
                Dim CalcPointStart() As Integer
                Dim CalcPointEnd() As Integer
                ReDim CalcPointStart(3)
                ReDim CalcPointEnd(3)

                ' The data plot width is the canvas width less 80 pixels; for example, an
                ' 800-pixel box gives 720.
                Dim CanvasTempWidth As Integer = CanvasWidth - 80
                Dim CanvasTempHeight As Integer = CanvasHeight - Margin - VCap

                Dim st_x As Integer = Margin
                ' st_y is the pixel row of the horizontal axis, which corresponds to
                ' iSelectSpan(2), or to iSelectSpan(4) for DP.
                Dim st_y As Integer = CanvasHeight - VCap

                ' The start is aligned to the view's unit: to the hour for views 0 and 1, to
                ' midnight for 2 and 3, and to the first of the month for 4 to 6.
                Select Case cmbX1.SelectedIndex
                    Case 0
                        stDate = StartData
                        stDate = DateAdd(DateInterval.Minute, 0 - stDate.Minute, stDate)
                        stDate = DateAdd(DateInterval.Second, 0 - stDate.Second, stDate)
                        CorrectUnit = 24 * 60
                        edDate = stDate.AddHours(24)
                    Case 1
                        stDate = StartData
                        stDate = DateAdd(DateInterval.Minute, 0 - stDate.Minute, stDate)
                        stDate = DateAdd(DateInterval.Second, 0 - stDate.Second, stDate)
                        CorrectUnit = 2 * 24 * 60
                        edDate = stDate.AddHours(48)
                    Case 2
                        stDate = StartData
                        stDate = DateAdd(DateInterval.Hour, 0 - StartData.Hour, stDate)
                        stDate = DateAdd(DateInterval.Minute, 0 - stDate.Minute, stDate)
                        stDate = DateAdd(DateInterval.Second, 0 - stDate.Second, stDate)
                        CorrectUnit = 7 * 24 * 60
                        edDate = stDate.AddDays(7)
                    Case 3
                        stDate = StartData
                        stDate = DateAdd(DateInterval.Hour, 0 - stDate.Hour, stDate)
                        stDate = DateAdd(DateInterval.Minute, 0 - stDate.Minute, stDate)
                        stDate = DateAdd(DateInterval.Second, 0 - stDate.Second, stDate)
                        CorrectUnit = 35 * 24 * 60
                        edDate = stDate.AddDays(35)
                    Case 4
                        stDate = CDate(Format(StartData, "yyyy/MM") & "/01 00:00:00")
                        ' The month views count real calendar days. For example, starting on 1
                        ' January of a non-leap year, three months are 90 days, or 129600 minutes.
                        CorrectUnit = CInt(DateDiff(DateInterval.Day, stDate, stDate.AddMonths(3)) * 24 * 60)
                        edDate = stDate.AddMonths(3)
                    Case 5
                        stDate = CDate(Format(StartData, "yyyy/MM") & "/01 00:00:00")
                        CorrectUnit = CInt(DateDiff(DateInterval.Day, stDate, stDate.AddMonths(6)) * 24 * 60)
                        edDate = stDate.AddMonths(6)
                    Case 6
                        stDate = CDate(Format(StartData, "yyyy/MM") & "/01 00:00:00")
                        CorrectUnit = CInt(DateDiff(DateInterval.Day, stDate, stDate.AddMonths(12)) * 24 * 60)
                        edDate = stDate.AddMonths(12)
                End Select

                ' When measurements exist, the points are joined from left to right. Otherwise a
                ' single line per series is drawn from values derived from tDrawDataB and
                ' tDrawDataA.
                If Not IsNothing(tDrawData) AndAlso Not tDrawData.Length <= 0 Then

                    If (tDrawDataB.iSYS <> 0) And (tDrawDataB.iMAP <> 0) And (tDrawDataB.iDIA <> 0) Then
                        ' This runs only when tDrawDataB has nonzero SYS, MAP and DIA.
                        ' CalcLEdgePoint fills CalcPointStart with the SYS, MAP, DIA and DP values
                        ' (indexes 0 to 3) used as the left-axis starting points, converted to
                        ' pixels without clamping.
                        CalcLEdgePoint(tDrawDataB, tDrawData(0), StartData, CalcPointStart)

                        st_x = Margin
                        ' A value maps to a pixel as y = st_y - Fix(height * (v - min) / (max -
                        ' min)). For example, a height of 300, a range of 40 to 240 and v = 140
                        ' give st_y - 150.
                        nMeasSys = CInt(st_y - Fix(CanvasTempHeight * (CalcPointStart(0) - iSelectSpan(2)) / (iSelectSpan(1) - iSelectSpan(2))))    'day
                        nMeasMAP = CInt(st_y - Fix(CanvasTempHeight * (CalcPointStart(1) - iSelectSpan(2)) / (iSelectSpan(1) - iSelectSpan(2))))    'day
                        nMeasDia = CInt(st_y - Fix(CanvasTempHeight * (CalcPointStart(2) - iSelectSpan(2)) / (iSelectSpan(1) - iSelectSpan(2))))    'day
                        nMeasDP = CInt(st_y - Fix(CanvasTempHeight * (CalcPointStart(3) - iSelectSpan(4)) / (iSelectSpan(3) - iSelectSpan(4))))    'day
                    End If

                    For iWK = 0 To tDrawData.Length - 1

                        ' A record is skipped if its time equals the last drawn one. Records
                        ' flagged bExclude are also skipped, unless chkException is checked.
                        If dtPrev <> tDrawData(iWK).dtMeasDate AndAlso (tDrawData(iWK).bExclude = False Or chkException.Checked) Then

                            dtPrev = tDrawData(iWK).dtMeasDate

                            ' CorrectHour holds minutes from stDate, the same unit as CorrectUnit.
                            CorrectHour = DateDiff(DateInterval.Minute, stDate, tDrawData(iWK).dtMeasDate)

                            ' Points more than CorrectUnit minutes after stDate lie past the right
                            ' edge and are not drawn.
                            If CorrectHour <= CorrectUnit Then

                                ' Integer division maps minutes to pixels. For example, in view 0
                                ' with a 720-pixel width, 360 minutes gives 360 * 720 \ 1440 =
                                ' 180, so x = Margin + 180.
                                nMeasX = CInt(Margin + (CorrectHour * CanvasTempWidth \ CorrectUnit))   'day

                                If chkSYS.Checked = True Then
                                    pLastSys = CInt(st_y - Fix(CanvasTempHeight * (tDrawData(iWK).iSYS - iSelectSpan(2)) / (iSelectSpan(1) - iSelectSpan(2))))
                                    ' Values outside the range are clamped to the top of the plot
                                    ' (st_y - height) or to the axis (st_y), so the line never
                                    ' leaves the plot.
                                    If pLastSys <= st_y - CanvasTempHeight Then
                                        pLastSys = st_y - CanvasTempHeight
                                    ElseIf pLastSys >= st_y Then
                                        pLastSys = st_y
                                    End If
                                Else
                                    ' A hidden series stores 0, so neither this segment nor the
                                    ' next one from this point is drawn.
                                    pLastSys = 0
                                End If

                                ' A segment is drawn only when both of its ends are set: the
                                ' previous point and this one.
                                If pLastSys <> 0 And nMeasSys <> 0 Then .DrawLine(penBP, st_x, nMeasSys, nMeasX, pLastSys)

                                If chkMAP.Checked = True Then
                                    pLastMAP = CInt(st_y - Fix(CanvasTempHeight * (tDrawData(iWK).iMAP - iSelectSpan(2)) / (iSelectSpan(1) - iSelectSpan(2))))
                                    If pLastMAP <= st_y - CanvasTempHeight Then
                                        pLastMAP = st_y - CanvasTempHeight
                                    ElseIf pLastMAP >= st_y Then
                                        pLastMAP = st_y
                                    End If
                                Else
                                    pLastMAP = 0
                                End If
                                If pLastMAP <> 0 And nMeasMAP <> 0 Then .DrawLine(penSys, st_x, nMeasMAP, nMeasX, pLastMAP)

                                If chkDIA.Checked = True Then
                                    pLastDia = CInt(st_y - Fix(CanvasTempHeight * (tDrawData(iWK).iDIA - iSelectSpan(2)) / (iSelectSpan(1) - iSelectSpan(2))))
                                    If pLastDia <= st_y - CanvasTempHeight Then
                                        pLastDia = st_y - CanvasTempHeight
                                    ElseIf pLastDia >= st_y Then
                                        pLastDia = st_y
                                    End If
                                Else
                                    pLastDia = 0
                                End If
                                If pLastDia <> 0 And nMeasDia <> 0 Then .DrawLine(penDia, st_x, nMeasDia, nMeasX, pLastDia)

                                If chkPulse.Checked = True Then
                                    pLastPR = CInt(st_y - Fix(CanvasTempHeight * (tDrawData(iWK).iPR - iSelectSpan(2)) / (iSelectSpan(1) - iSelectSpan(2))))
                                    ' Pulse is drawn as an unconnected 6-pixel dot on the BP
                                    ' scale, and it is not clamped.
                                    .FillEllipse(Brushes.Gold, nMeasX - 3, pLastPR - 3, 6, 6)
                                End If
                                If chkDP.Checked = True Then
                                    ' DP uses sDP on its own scale, from iSelectSpan(4) to
                                    ' iSelectSpan(3).
                                    pLastDP = CInt(st_y - CDbl(Fix(CanvasTempHeight * (tDrawData(iWK).sDP - iSelectSpan(4)) / (iSelectSpan(3) - iSelectSpan(4)))))
                                    If pLastDP < st_y - CanvasTempHeight Then
                                        pLastDP = st_y - CanvasTempHeight
                                    ElseIf pLastDP >= st_y Then
                                        pLastDP = st_y
                                    End If
                                Else
                                    pLastDP = 0
                                End If
                                If pLastDP <> 0 And nMeasDP <> 0 Then .DrawLine(penDp, st_x, nMeasDP, nMeasX, pLastDP)

                                ' This point becomes the start of the next segment for every
                                ' series.
                                st_x = nMeasX
                                nMeasSys = pLastSys
                                nMeasMAP = pLastMAP
                                nMeasDia = pLastDia
                                nMeasPR = pLastPR
                                nMeasDP = pLastDP
                            End If
                        End If
                    Next

                    ' 最終の月平均
                    If (tDrawDataA.iSYS <> 0) And (tDrawDataA.iMAP <> 0) And (tDrawDataA.iDIA <> 0) Then
                        ' The right-edge values come from the last record and tDrawDataA at
                        ' edDate. Each visible series is extended from its last point to the right
                        ' edge at Margin + CanvasTempWidth.
                        CalcLEdgePoint(tDrawData(tDrawData.Length - 1), tDrawDataA, edDate, CalcPointEnd)
                        pLastSys = CInt(st_y - Fix(CanvasTempHeight * (CalcPointEnd(0) - iSelectSpan(2)) / (iSelectSpan(1) - iSelectSpan(2))))    'day
                        pLastMAP = CInt(st_y - Fix(CanvasTempHeight * (CalcPointEnd(1) - iSelectSpan(2)) / (iSelectSpan(1) - iSelectSpan(2))))    'day
                        pLastDia = CInt(st_y - Fix(CanvasTempHeight * (CalcPointEnd(2) - iSelectSpan(2)) / (iSelectSpan(1) - iSelectSpan(2))))    'day
                        pLastDP = CInt(st_y - Fix(CanvasTempHeight * (CalcPointEnd(3) - iSelectSpan(4)) / (iSelectSpan(3) - iSelectSpan(4))))    'day

                        ' These edge values are computed for every series, so the check boxes are
                        ' tested again here. A series whose last point was hidden (0) is still
                        ' skipped.
                        If pLastSys <> 0 And nMeasSys <> 0 AndAlso chkSYS.Checked Then .DrawLine(penBP, st_x, nMeasSys, (Margin + CanvasTempWidth), pLastSys)
                        If pLastMAP <> 0 And nMeasMAP <> 0 AndAlso chkMAP.Checked Then .DrawLine(penSys, st_x, nMeasMAP, (Margin + CanvasTempWidth), pLastMAP)
                        If pLastDia <> 0 And nMeasDia <> 0 AndAlso chkDIA.Checked Then .DrawLine(penDia, st_x, nMeasDia, (Margin + CanvasTempWidth), pLastDia)
                        If pLastDP <> 0 And nMeasDP <> 0 AndAlso chkDP.Checked Then .DrawLine(penDp, st_x, nMeasDP, (Margin + CanvasTempWidth), pLastDP)
                    End If
                Else
                    ' Without measurements, both tDrawDataB and tDrawDataA need nonzero SYS, MAP
                    ' and DIA. Otherwise every pixel value stays 0 and nothing is drawn.
                    If (tDrawDataB.iSYS <> 0) And (tDrawDataB.iMAP <> 0) And (tDrawDataB.iDIA <> 0) And _
                       (tDrawDataA.iSYS <> 0) And (tDrawDataA.iMAP <> 0) And (tDrawDataA.iDIA <> 0) Then
                        ' The start values at StartData and the end values at edDate both come
                        ' from the same pair, which gives one straight line per series.
                        CalcLEdgePoint(tDrawDataB, tDrawDataA, StartData, CalcPointStart)
                        nMeasSys = CInt(st_y - Fix(CanvasTempHeight * (CalcPointStart(0) - iSelectSpan(2)) / (iSelectSpan(1) - iSelectSpan(2))))    'day
                        nMeasMAP = CInt(st_y - Fix(CanvasTempHeight * (CalcPointStart(1) - iSelectSpan(2)) / (iSelectSpan(1) - iSelectSpan(2))))    'day
                        nMeasDia = CInt(st_y - Fix(CanvasTempHeight * (CalcPointStart(2) - iSelectSpan(2)) / (iSelectSpan(1) - iSelectSpan(2))))    'day
                        nMeasDP = CInt(st_y - Fix(CanvasTempHeight * (CalcPointStart(3) - iSelectSpan(4)) / (iSelectSpan(3) - iSelectSpan(4))))    'day
                        CalcLEdgePoint(tDrawDataB, tDrawDataA, edDate, CalcPointEnd)

                        pLastSys = CInt(st_y - Fix(CanvasTempHeight * (CalcPointEnd(0) - iSelectSpan(2)) / (iSelectSpan(1) - iSelectSpan(2))))    'day
                        pLastMAP = CInt(st_y - Fix(CanvasTempHeight * (CalcPointEnd(1) - iSelectSpan(2)) / (iSelectSpan(1) - iSelectSpan(2))))    'day
                        pLastDia = CInt(st_y - Fix(CanvasTempHeight * (CalcPointEnd(2) - iSelectSpan(2)) / (iSelectSpan(1) - iSelectSpan(2))))    'day
                        pLastDP = CInt(st_y - Fix(CanvasTempHeight * (CalcPointEnd(3) - iSelectSpan(4)) / (iSelectSpan(3) - iSelectSpan(4))))    'day
                    End If

                    ' In this branch the series check boxes are tested here, because the edge values
                    ' are never 0. Each line runs from the left axis to the right axis.
                    If pLastSys <> 0 And nMeasSys <> 0 AndAlso chkSYS.Checked Then .DrawLine(penBP, Margin, nMeasSys, Margin + CanvasTempWidth, pLastSys)
                    If pLastMAP <> 0 And nMeasMAP <> 0 AndAlso chkMAP.Checked Then .DrawLine(penSys, Margin, nMeasMAP, Margin + CanvasTempWidth, pLastMAP)
                    If pLastDia <> 0 And nMeasDia <> 0 AndAlso chkDIA.Checked Then .DrawLine(penDia, Margin, nMeasDia, Margin + CanvasTempWidth, pLastDia)
                    If pLastDP <> 0 And nMeasDP <> 0 AndAlso chkDP.Checked Then .DrawLine(penDp, Margin, nMeasDP, Margin + CanvasTempWidth, pLastDP)
                End If

                ' Reassigning the same bitmap and refreshing makes the newly added series visible.
                picGraph.Image = bmpCanvas
                picGraph.Refresh()        'Refresh:再描画
            End With

        Catch ex As Exception
            ' Any drawing error is reported together with this method's name.
            MsgBox("frmDspLongTrend:Graph_Draw:" & ex.Message, MsgBoxStyle.Exclamation, rm.GetString("C4"))
        Finally
            'Graph Dispose
            grpCanvas.Dispose()
            ' Only the Graphics object and the pens are released here. bmpCanvas stays with
            ' picGraph until the next Graph_Init replaces it.
            penBP.Dispose()
            penSys.Dispose()
            penDia.Dispose()
            penDp.Dispose()
        End Try
    End Sub
End Class
