' Draws the fixed background of a printed trend chart onto the shared graphics object gr: an upper
' plot panel and, when bDP is set, a second panel of equal height below it. Each panel gets
' gridlines, value and time labels, analysis-span bars, border lines, legends and a unit label,
' with geometry taken from the margin fields and the axis ranges in _GraphDrawInfo. When both rise
' and bed times are given, sleep spans are first shaded, then after the panels horizontal
' reference lines are drawn across the sleep spans and the waking spans. When bAppInsurance is
' set, the method also overwrites _GraphDrawInfo.X1_Low and the four HBISetting values, and later
' callers see those changes. Every pen, brush, font and format is created locally and disposed in
' Finally, and any exception is shown in a message box and not rethrown.
Partial Public Class clsGraphManager
    ''' <summary>
    ''' iX and iY are the full drawing size, and each panel takes half of iY. sStartDate,
    ''' sAnalizeSta, s24Start and s24End are parsed with the locale date pattern from
    ''' modMain.ChgDateFormatNo followed by " HH:mm:ss". sRiseTime and sBedTime are read through
    ''' CDate, and only their hour and minute are used. gr must already be set before the call.
    ''' sPartSta, sPartEnd and bRjtOneHour are not read in this method.
    ''' </summary>
    Private Sub Init_PrintTrend(ByVal iX As Integer, ByVal iY As Integer, _
                                Optional ByVal sRiseTime As String = "", _
                                Optional ByVal sBedTime As String = "", _
                                Optional ByVal bHBI As Boolean = False, _
                                Optional ByVal bDP As Boolean = False, _
                                Optional ByVal sStartDate As String = "", _
                                Optional ByVal sAnalizeSta As String = "", _
                                Optional ByVal nAnalizeHourA As Integer = 0, _
                                Optional ByVal nAnalizeHourP As Integer = 0, _
                                Optional ByVal bAppInsurance As Boolean = False, _
                                Optional ByVal sPartSta As String = "", _
                                Optional ByVal sPartEnd As String = "", _
                                Optional ByVal bRjtOneHour As Boolean = False, _
                                Optional ByVal s24Start As String = "", _
                                Optional ByVal s24End As String = "")
        '起床・就寝状態の取得 Oct.22.2003
        Dim i As Integer
        ' Starts at -1 and is assigned at most once in the time-label loop: it takes the hour
        ' value just before the gridline where the analysis start falls.
        Dim iPostEdit As Integer
        ' Stays False until the first rise or bed match in a minute scan. A span that opens at the
        ' left edge is drawn only while it is False. It is reset to False after each scan so the
        ' next scan starts clean.
        Dim bSetRiseBedTime As Boolean
        Dim penRed3 As New Pen(Color.Red, 3.0) '"PARTIAL ANALYSIS" 1:Oct.24.2003
        Dim Pen0_5 As Pen, Pen1_0 As Pen, PenRed As Pen, Pen3_0 As Pen, Pen1_5 As Pen
        ' d50Start is the chart start truncated to the whole hour. D50_X keeps the exact start and
        ' is the origin for the analysis bars. All three stay at the default date when sStartDate
        ' is empty.
        Dim d50Start As DateTime
        Dim d50End As DateTime
        Dim D50_X As DateTime
        Dim dPrt As DateTime
        Dim dAnStart As DateTime
        Dim dAnEnd As DateTime
        Dim dItv20min As DateTime
        Dim Font8 As Font, Font7 As Font, Font6 As Font
        Dim Pen0_5_grey As Pen, Pen0_1_grey As Pen
        Dim Brush As System.Drawing.Drawing2D.HatchBrush
        ' No is reused: in the sleep scans it counts minutes from the axis origin, and in the
        ' panel loop it is the panel index, 0 for the upper panel and 1 for the lower one.
        Dim No As Integer, Inter As Integer, Day As Integer
        ' In the sleep scans, R and L hold the minute positions of a span's opening and closing
        ' event, and -1 means not yet seen. W and H are the plot width and the panel offset.
        Dim R As Integer, L As Integer, W As Integer, H As Integer
        Dim iSpcNum As Integer
        Dim iHour As Integer, iHourUnwrapped As Integer
        Dim X As Single, Y As Single, X_end As Single, Y_end As Single
        Dim nGrfHeight As Integer, iGrfHeightSpc As Integer, iBaseX As Integer, iBaseY As Integer
        Dim Rect As Rectangle
        Dim strFmt1 As StringFormat, strFmt2 As StringFormat, strFmt3 As StringFormat
        Dim cultureInfo As Globalization.CultureInfo
        Dim strRegion As String
        ' Builds a culture name from the language and the optional area, for example "en" and "US"
        ' give "en-US". With no area, only the language is used.
        strRegion = modMain.sLang & IIf(modMain.sArea <> "", "-" & modMain.sArea, "")
        ' This culture is used by every ParseExact call below, so the dates in the input strings
        ' must match its pattern.
        cultureInfo = New Globalization.CultureInfo(strRegion, True)
        Font8 = New Font("Microsoft Sans Serif", 8)
        Font7 = New Font("Microsoft Sans Serif", 7)
        Font6 = New Font("Microsoft Sans Serif", 6)

        strFmt1 = New StringFormat
        strFmt2 = New StringFormat
        strFmt3 = New StringFormat
        ' The 70 percent blue hatch is used only through Pen1_5, which is 3 px wide despite its
        ' name. It draws the full-analysis bar, the insurance span bar and their legend sample.
        Brush = New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Percent70, _
                                                                Color.Blue, Color.Transparent)
        Pen1_0 = New Pen(Color.Black, 1.0)
        Pen0_5 = New Pen(Color.Black, 0.5)
        PenRed = New Pen(Color.Red, 0.5)
        ' Pen3_0 only draws the legend sample for SLEEP, in the same colour as the sleep shading.
        Pen3_0 = New Pen(Color.AntiqueWhite, 3.0)
        Pen1_5 = New Pen(Brush, 3.0)
        Pen0_5_grey = New Pen(Color.LightGray, 1.0)
        Pen0_1_grey = New Pen(Color.LightGray, 0.5)

        bSetRiseBedTime = False
        iPostEdit = -1
        Try
            strFmt1.Alignment = StringAlignment.Center
            strFmt2.Alignment = StringAlignment.Far
            strFmt3.Alignment = StringAlignment.Near

            ' d50Start is cut to the whole hour by subtracting minutes and seconds, for example
            ' 10:37:15 becomes 10:00:00. D50_X is parsed again from the same text and keeps
            ' 10:37:15.
            If sStartDate <> "" Then
                d50Start = Date.ParseExact(sStartDate, modMain.ChgDateFormatNo(modMain.sLang, _
                  modMain.sArea) & " HH:mm:ss", cultureInfo, Globalization.DateTimeStyles.NoCurrentDateDefault)
                d50Start = DateAdd(DateInterval.Minute, -d50Start.Minute, d50Start)
                d50Start = DateAdd(DateInterval.Second, -d50Start.Second, d50Start)
                D50_X = Date.ParseExact(sStartDate, modMain.ChgDateFormatNo(modMain.sLang, _
                  modMain.sArea) & " HH:mm:ss", cultureInfo, Globalization.DateTimeStyles.NoCurrentDateDefault)
            End If
            'グラフ部の縦と横の大きさ設定
            H = Fix(iY / 2) '"PARTIAL ANALYSIS" Oct.22.2003
            W = iX - (Margin_Left + Margin_Right)
            nGrfHeight = Fix(iY / 2) - (Margin_Top + Margin_Bottom)

            ' The X axis origin becomes the clock hour of s24Start. It is written back into
            ' _GraphDrawInfo, so every later step here, and later callers, use the new origin.
            If bAppInsurance Then
                _GraphDrawInfo.X1_Low = modMain.ChgDateFormatToDate(s24Start, modMain.sLang, modMain.sArea).Hour
            End If
            '始動時間の区別 明るい色 Dec.1.2004
            If sRiseTime <> "" And sBedTime <> "" Then
                R = -1 : L = -1

                If bAppInsurance Then
                    ' Fixed reference values are written into HBISetting. The same four
                    ' assignments are repeated before the reference-line pass further down.
                    _GraphDrawInfo.HBISetting(0) = 135
                    _GraphDrawInfo.HBISetting(1) = 85
                    _GraphDrawInfo.HBISetting(2) = 120
                    _GraphDrawInfo.HBISetting(3) = 75
                End If

                ' Steps one minute at a time across the whole axis. For example, X1_Low 13 and
                ' X1_Max 24 give 780 to 2220. The Mod 24 in the hour tests makes a rise or bed
                ' time match on every day the axis covers.
                For No = CInt(Int(_GraphDrawInfo.X1_Low) * 60) To CInt(Int(_GraphDrawInfo.X1_Low + _GraphDrawInfo.X1_Max) * 60)
                    ' If a rise time is met before any bed time, sleep began before the axis
                    ' start, so the area from the left edge to the rise is shaded. For example, No
                    ' 1860 (07:00 on the next day) with X1_Low 13, X1_Max 24 and W 480 gives a
                    ' width of (31-13)/24*480 = 360.
                    If bSetRiseBedTime = False And Int(No / 60) Mod 24 = Hour(CDate(sRiseTime)) And No Mod 60 = Minute(CDate(sRiseTime)) Then
                        Rect.X = Margin_Left
                        Rect.Y = Margin_Top
                        Rect.Width = ((No / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * W
                        Rect.Height = nGrfHeight
                        '"BP MAP PULSE"
                        gr.FillRectangle(System.Drawing.Brushes.AntiqueWhite, Rect)
                        ' Rect.Y is moved down by H so the same rectangle is repeated in the lower
                        ' panel, but only when that panel exists.
                        Rect.Y = Margin_Top + H '"PARTIAL ANALYSIS" Oct.22.2003
                        If bDP = True Then gr.FillRectangle(System.Drawing.Brushes.AntiqueWhite, Rect)
                        bSetRiseBedTime = True
                    End If
                    ' Records the minute of each bed time in R and each rise time in L. A match in
                    ' either test also closes the leading-edge case, so a later rise only closes a
                    ' pair and does not shade from the left edge.
                    If Int(No / 60) Mod 24 = Hour(CDate(sBedTime)) And No Mod 60 = Minute(CDate(sBedTime)) Then
                        R = No
                        If bSetRiseBedTime = False Then
                            bSetRiseBedTime = True
                        End If
                    End If
                    If Int(No / 60) Mod 24 = Hour(CDate(sRiseTime)) And No Mod 60 = Minute(CDate(sRiseTime)) Then
                        L = No
                        If bSetRiseBedTime = False Then
                            bSetRiseBedTime = True
                        End If
                    End If
                    ' A bed followed by a rise forms a closed span, which is shaded and then
                    ' cleared. If the stored rise came before the bed, nothing is drawn, and L is
                    ' replaced at the next rise. For example, R 1380 and L 1860 give a width of
                    ' 8/24*W.
                    If R <> -1 And L <> -1 And R < L Then
                        Rect.X = Margin_Left + ((R / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * W
                        Rect.Y = Margin_Top
                        Rect.Width = ((L - R) / 60) / _GraphDrawInfo.X1_Max * W
                        Rect.Height = nGrfHeight
                        gr.FillRectangle(System.Drawing.Brushes.AntiqueWhite, Rect)
                        Rect.Y = Margin_Top + H '"PARTIAL ANALYSIS" Oct.22.2003
                        If bDP = True Then gr.FillRectangle(System.Drawing.Brushes.AntiqueWhite, Rect)
                        R = -1 : L = -1
                    End If
                Next No

                ' A bed time with no later rise inside the axis is shaded from the bed position to
                ' the right edge, using the axis end X1_Low + X1_Max minus R/60 hours.
                If R <> -1 Then
                    Rect.X = Margin_Left + ((R / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * W
                    Rect.Y = Margin_Top
                    Rect.Width = ((_GraphDrawInfo.X1_Low + _GraphDrawInfo.X1_Max - (R / 60)) / _GraphDrawInfo.X1_Max * W)
                    Rect.Height = nGrfHeight
                    gr.FillRectangle(System.Drawing.Brushes.AntiqueWhite, Rect)
                    Rect.Y = Margin_Top + H '"PARTIAL ANALYSIS" Oct.22.2003
                    If bDP = True Then gr.FillRectangle(System.Drawing.Brushes.AntiqueWhite, Rect)
                    R = -1 : L = -1
                End If
                ' Resets the scan state so the reference-line scans below start from nothing.
                bSetRiseBedTime = False
                R = -1 : L = -1
            End If

            ' Panel loop: index 0 is the pressure and pulse panel, and index 1, drawn only when
            ' bDP is set, is the lower panel. Every y value adds H*No to move into that panel.
            For No = 0 To IIf(bDP = True, 1, 0)
                'For DisplayPressure 1 Oct.24.2003
                If sStartDate <> "" Then d50End = modMain.ChgDateFormatToDate(sStartDate, modMain.sLang, modMain.sArea)
                'Base Vertical Line
                iSpcNum = 10                     '"PARTIAL ANALYSIS" 1 Oct.24.2003
                Pen0_1_grey.DashStyle = Drawing2D.DashStyle.Dot
                ' Draws 10 dotted gridlines from the top down, each labelled Y_Low + step*(10-i).
                ' For example, Y1 0 to 200 labels 200 at i 0 and 20 at i 9. The step divides by a
                ' literal 10, so the labels match the lines only while iSpcNum stays 10.
                For i = 0 To iSpcNum - 1
                    'Level_Ps Grey Line
                    iGrfHeightSpc = Margin_Top + H * No + (nGrfHeight / iSpcNum) * i
                    gr.DrawLine(Pen0_1_grey, Margin_Left, iGrfHeightSpc, Margin_Left + W, iGrfHeightSpc)

                    If No = 0 Then '"PRODUCT PRESSURE" 1 Oct.24.2003
                        gr.DrawString(Format(_GraphDrawInfo.Y1_Low + ((_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low) / 10) * (iSpcNum - i), "##0"), Font7, System.Drawing.Brushes.Black, Margin_Left - 3, iGrfHeightSpc - 5, strFmt2)
                    Else
                        gr.DrawString(Format(_GraphDrawInfo.Y2_Low + ((_GraphDrawInfo.Y2_Max - _GraphDrawInfo.Y2_Low) / 10) * (iSpcNum - i), "#0.0"), Font7, System.Drawing.Brushes.Black, Margin_Left - 3, iGrfHeightSpc - 5, strFmt2)
                    End If
                Next i
                ' The bottom gridline is the panel's bottom border and is not in the loop above,
                ' so its Y_Low label is drawn here on its own.
                If No = 0 Then '"PRODUCT PRESSURE" 1 Oct.24.2003
                    gr.DrawString(Format(_GraphDrawInfo.Y1_Low, "##0"), Font7, System.Drawing.Brushes.Black, Margin_Left - 3, Margin_Top + nGrfHeight + H * No - 5, strFmt2)
                Else
                    gr.DrawString(Format(_GraphDrawInfo.Y2_Low, "#0.0"), Font7, System.Drawing.Brushes.Black, Margin_Left - 3, Margin_Top + nGrfHeight + H * No - 5, strFmt2)
                End If

                '挿入 03/20/2004
                Day = CInt(_GraphDrawInfo.X1_Max)
                Select Case Day
                    Case Is <= 48
                        Inter = 1 '5分
                    Case Is <= 840
                        Inter = 2 '10分
                    Case Else
                        Inter = 3 '20分
                End Select
                '追加
                '"BP MAP PULSE"
                For i = 1 To Day
                    'Vertical Time Grey Line  Sep.2.2003 "PARTIAL ANALYSIS" 1  Oct.22.2003
                    iBaseX = Margin_Left + (W / Day) * i
                    If i < Day Then
                        gr.DrawLine(Pen0_1_grey, iBaseX, Margin_Top + H * No, iBaseX, Margin_Top + H * No + nGrfHeight)
                    End If
                    ' iHour is the clock hour at line i, wrapped for printing; iHourUnwrapped keeps
                    ' the unwrapped count for the midnight test. Example: X1_Low 13 and i 12 give 25,
                    ' printed as 1.
                    iHour = CInt(_GraphDrawInfo.X1_Low + i)      '2 Oct.24.2003
                    iHourUnwrapped = iHour
                    ' Finds the gridline whose hour offset from the truncated start is one less
                    ' than the whole-hour DateDiff to the analysis start. It keeps only the first
                    ' match, because iPostEdit is no longer -1 afterwards.
                    If sStartDate <> "" And sAnalizeSta <> "" Then
                        If iPostEdit = -1 And DateDiff(DateInterval.Hour, d50Start, Date.ParseExact(sAnalizeSta, modMain.ChgDateFormatNo(modMain.sLang, _
                          modMain.sArea) & " HH:mm:ss", cultureInfo, Globalization.DateTimeStyles.NoCurrentDateDefault)) = i - 1 Then iPostEdit = iHour - 1
                    End If
                    '表示５０’ Oct.24.2003
                    If iHour > 24 Then iHour = iHour - (24 * (iHour \ 24))

                    '挿入 03/20/2004
                    Select Case Inter
                        Case 1
                            gr.DrawString(CStr(iHour), Font7, System.Drawing.Brushes.Black, iBaseX, _
                            Margin_Top + H * No + nGrfHeight + 8, strFmt1)
                        Case 2 '"PRODUCT PRESSURE" X Axis Dec.14.2003
                            ' The unwrapped hour is tested so that midnights on later days still
                            ' match. The printed date is d50End plus i hours.
                            If iHourUnwrapped Mod 24 = 0 Then
                                gr.DrawString(Format(DateAdd(DateInterval.Hour, i, d50End), "M/d"), Font7, System.Drawing.Brushes.Black, iBaseX, _
                                                Margin_Top + H * No + nGrfHeight + 8, strFmt1)
                            End If
                        Case 3 '"PRODUCT PRESSURE" X Axis Dec.14.2003
                            ' The day-of-month test uses the exact start plus i hours, so it
                            ' matches midnight only when sStartDate falls on a whole hour.
                            dItv20min = DateAdd(DateInterval.Hour, i, d50End)
                            Select Case dItv20min.Day
                                Case 1, 10, 20
                                    If dItv20min.Hour = 0 And dItv20min.Minute = 0 And dItv20min.Second = 0 Then _
                                        gr.DrawString(Format(DateAdd(DateInterval.Hour, i, d50End), "M/d"), Font7, System.Drawing.Brushes.Black, iBaseX, _
                                              Margin_Top + H * No + nGrfHeight + 8, strFmt1)
                            End Select
                        Case 4
                            dItv20min = DateAdd(DateInterval.Hour, i, d50End)
                            Select Case dItv20min.Day
                                Case 1
                                    If dItv20min.Hour = 0 And dItv20min.Minute = 0 And dItv20min.Second = 0 Then _
                                        gr.DrawString(Format(DateAdd(DateInterval.Hour, i, d50End), "M/d"), Font7, System.Drawing.Brushes.Black, iBaseX, _
                                              iY - Margin_Bottom + 20, strFmt1)
                            End Select
                    End Select
                Next i

                ' In hourly mode the left edge gets the origin hour, since the loop above labels
                ' only from i = 1.
                If Inter = 1 Then gr.DrawString(CStr(_GraphDrawInfo.X1_Low), Font7, System.Drawing.Brushes.Black, Margin_Left, Margin_Top + H * No + nGrfHeight + 8, strFmt1) '時刻

                'QuantileStart End and CalcStart End Refers to "PARTIAL ANALYSIS" 1  Oct.22.2003
                If sStartDate <> "" Then dPrt = Date.ParseExact(sStartDate, modMain.ChgDateFormatNo(modMain.sLang, _
                  modMain.sArea) & " HH:mm:ss", cultureInfo, Globalization.DateTimeStyles.NoCurrentDateDefault)
                If sAnalizeSta <> "" Then dAnStart = Date.ParseExact(sAnalizeSta, modMain.ChgDateFormatNo(modMain.sLang, _
                  modMain.sArea) & " HH:mm:ss", cultureInfo, Globalization.DateTimeStyles.NoCurrentDateDefault)
                ' The full-analysis bar sits 3 px below the panel's bottom axis and spans
                ' nAnalizeHourA hours, at W/Day pixels per hour.
                If sStartDate <> "" And nAnalizeHourA <> 0 Then
                    X = Margin_Left + ((W / Day) * (DateDiff(DateInterval.Hour, D50_X, dPrt)))
                    Y = Margin_Top + nGrfHeight + 3 + H * No '"PARTIAL ANALYSIS" Oct.22.2003
                    X_end = Margin_Left + ((W / Day) * (DateDiff(DateInterval.Hour, D50_X, dPrt) + nAnalizeHourA))
                    Y_end = Margin_Top + nGrfHeight + 3 + H * No '"PARTIAL ANALYSIS" Oct.22.2003
                    gr.DrawLine(Pen1_5, X, Y, X_end, Y_end)
                End If
                ' The partial-analysis bar sits 6 px below the axis. It starts at the number of
                ' hour boundaries between the exact start and sAnalizeSta, so 10:50 to 11:10
                ' counts as 1 hour.
                If sAnalizeSta <> "" And nAnalizeHourP <> 0 Then
                    X = Margin_Left + ((W / Day) * (DateDiff(DateInterval.Hour, D50_X, dAnStart)))
                    Y = Margin_Top + nGrfHeight + 6 + H * No '"PARTIAL ANALYSIS" Oct.22.2003
                    X_end = Margin_Left + ((W / Day) * (DateDiff(DateInterval.Hour, D50_X, dAnStart) + nAnalizeHourP))
                    Y_end = Margin_Top + nGrfHeight + 6 + H * No '"PARTIAL ANALYSIS" Oct.22.2003
                    gr.DrawLine(penRed3, X, Y, X_end, Y_end) '"PARTIAL ANALYSIS" Oct.22.2003
                End If

                'AppInsurance
                If bAppInsurance Then
                    dAnStart = Date.ParseExact(s24Start, modMain.ChgDateFormatNo(modMain.sLang, _
                      modMain.sArea) & " HH:mm:ss", cultureInfo, Globalization.DateTimeStyles.NoCurrentDateDefault) 'ParseExact "PRODUCT PRESSURE" Dec.7.2005
                    dAnEnd = Date.ParseExact(s24End, modMain.ChgDateFormatNo(modMain.sLang, _
                      modMain.sArea) & " HH:mm:ss", cultureInfo, Globalization.DateTimeStyles.NoCurrentDateDefault) 'ParseExact "PRODUCT PRESSURE" Dec.7.2005
                    dPrt = dAnStart
                    X = Margin_Left + (W / Day) * (DateDiff(DateInterval.Minute, dPrt, dAnStart) / 60)
                    Y = Margin_Top + nGrfHeight + 6 + H * No
                    X_end = Margin_Left + (W / Day) * (DateDiff(DateInterval.Minute, dPrt, dAnEnd) / 60)
                    Y_end = Margin_Top + nGrfHeight + 6 + H * No
                    gr.DrawLine(Pen1_5, X, Y, X_end, Y_end)
                End If

                '控へ Feb.18.2005
                gr.DrawLine(Pen1_0, Margin_Left, Margin_Top + H * No, Margin_Left, Margin_Top + nGrfHeight + H * No)
                gr.DrawLine(Pen1_0, Margin_Left, Margin_Top + nGrfHeight + H * No, Margin_Left + W, Margin_Top + nGrfHeight + H * No)
                gr.DrawLine(Pen1_0, Margin_Left + W, Margin_Top + H * No, Margin_Left + W, Margin_Top + nGrfHeight + H * No)

                'Y Label "PRODUCT PRESSURE" Sep.3.2003
                If No = 0 Then
                    gr.DrawString("BP(mmHg)", Font7, System.Drawing.Brushes.Black, 3, H * No + 5)
                    gr.DrawString("PULSE(bpm)", Font7, System.Drawing.Brushes.Black, 3, H * No + 18)
                Else
                    gr.DrawString("DP(×1000)", Font7, System.Drawing.Brushes.Black, 3, H * No + 18)
                End If
                ' The legends sit 10 to 34 px above each plot top at the right, so Margin_Top must
                ' leave that much room in the upper panel. The insurance layout has two entries
                ' and the other layout has three.
                If bAppInsurance Then
                    gr.DrawString("SLEEP", Font6, System.Drawing.Brushes.Black, iX - Margin_Right - 126, Margin_Top - 24 + H * No)
                    gr.DrawLine(Pen3_0, iX - Margin_Right - 170, Margin_Top - 20 + H * No, iX - Margin_Right - 130, Margin_Top - 20 + H * No)
                    gr.DrawString("PARTIAL ANALYSIS", Font6, System.Drawing.Brushes.Black, iX - Margin_Right - 126, Margin_Top - 14 + H * No)
                    gr.DrawLine(Pen1_5, iX - Margin_Right - 170, Margin_Top - 10 + H * No, iX - Margin_Right - 130, Margin_Top - 10 + H * No)
                Else
                    gr.DrawString("SLEEP", Font6, System.Drawing.Brushes.Black, iX - Margin_Right - 126, Margin_Top - 34 + H * No)
                    gr.DrawLine(Pen3_0, iX - Margin_Right - 170, Margin_Top - 30 + H * No, iX - Margin_Right - 130, Margin_Top - 30 + H * No)
                    gr.DrawString("FULL ANALYSIS", Font6, System.Drawing.Brushes.Black, iX - Margin_Right - 126, Margin_Top - 24 + H * No)
                    gr.DrawLine(Pen1_5, iX - Margin_Right - 170, Margin_Top - 20 + H * No, iX - Margin_Right - 130, Margin_Top - 20 + H * No)
                    gr.DrawString("PARTIAL ANALYSIS", Font6, System.Drawing.Brushes.Black, iX - Margin_Right - 126, Margin_Top - 14 + H * No)
                    gr.DrawLine(penRed3, iX - Margin_Right - 170, Margin_Top - 10 + H * No, iX - Margin_Right - 130, Margin_Top - 10 + H * No)
                End If
                ' The unit label follows Inter: hours for hourly labels, month/day for the date
                ' labels.
                Select Case Inter
                    Case 1
                        gr.DrawString("(h)", Font7, System.Drawing.Brushes.Black, Margin_Left + W + 8, Margin_Top + H * No + nGrfHeight + 8)
                    Case 2, 3, 4
                        gr.DrawString("(m/d)", Font7, System.Drawing.Brushes.Black, Margin_Left + W + 8, Margin_Top + H * No + nGrfHeight + 8)
                End Select
            Next No

            'Rect Sleep Oct.9.2003
            If sRiseTime <> "" And sBedTime <> "" Then
                R = -1 : L = -1

                If bAppInsurance Then
                    _GraphDrawInfo.HBISetting(0) = 135
                    _GraphDrawInfo.HBISetting(1) = 85
                    _GraphDrawInfo.HBISetting(2) = 120
                    _GraphDrawInfo.HBISetting(3) = 75
                End If

                ' Same minute scan as the shading pass, but over the bed-to-rise spans it draws
                ' two lines at HBISetting(2) and (3) instead of filling a rectangle.
                For No = CInt(Int(_GraphDrawInfo.X1_Low) * 60) To CInt(Int(_GraphDrawInfo.X1_Low + _GraphDrawInfo.X1_Max) * 60)
                    If bSetRiseBedTime = False And Int(No / 60) Mod 24 = Hour(CDate(sRiseTime)) And No Mod 60 = Minute(CDate(sRiseTime)) Then
                        Rect.X = Margin_Left
                        Rect.Y = Margin_Top
                        Rect.Width = ((No / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * W
                        ' Maps a value to y: Margin_Top + nGrfHeight -
                        ' Fix(nGrfHeight*(v-Y1_Low)/(Y1_Max-Y1_Low)). For example, nGrfHeight 400,
                        ' a range of 0 to 200 and v 120 give Margin_Top + 160. If Y1_Max equals
                        ' Y1_Low, the exception is caught below.
                        iBaseY = Margin_Top + nGrfHeight - Fix(nGrfHeight * (_GraphDrawInfo.HBISetting(2) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
                        If bHBI = True Or bAppInsurance Then
                            gr.DrawLine(IIf(bHBI = True, Pen0_5, PenRed), Rect.X, iBaseY, Rect.X + Rect.Width, iBaseY) '80 Oct.24.2003
                        End If
                        iBaseY = Margin_Top + nGrfHeight - Fix(nGrfHeight * (_GraphDrawInfo.HBISetting(3) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)) '60 Oct.24.2003
                        If bHBI = True Or bAppInsurance Then
                            gr.DrawLine(IIf(bHBI = True, Pen0_5, PenRed), Rect.X, iBaseY, Rect.X + Rect.Width, iBaseY) '80 Oct.24.2003
                        End If
                        bSetRiseBedTime = True
                    End If
                    If Int(No / 60) Mod 24 = Hour(CDate(sBedTime)) And No Mod 60 = Minute(CDate(sBedTime)) Then
                        R = No
                        If bSetRiseBedTime = False Then
                            bSetRiseBedTime = True
                        End If
                    End If

                    If Int(No / 60) Mod 24 = Hour(CDate(sRiseTime)) And No Mod 60 = Minute(CDate(sRiseTime)) Then
                        L = No
                        If bSetRiseBedTime = False Then
                            bSetRiseBedTime = True
                        End If
                    End If
                    If R <> -1 And L <> -1 And R < L Then
                        Rect.X = Margin_Left + ((R / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * W
                        Rect.Y = Margin_Top
                        Rect.Width = ((L - R) / 60) / _GraphDrawInfo.X1_Max * W
                        iBaseY = Margin_Top + nGrfHeight - Fix(nGrfHeight * (_GraphDrawInfo.HBISetting(2) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
                        If bHBI = True Or bAppInsurance Then
                            gr.DrawLine(IIf(bHBI = True, Pen0_5, PenRed), Rect.X, iBaseY, Rect.X + Rect.Width, iBaseY) '80 Oct.24.2003
                        End If
                        iBaseY = Margin_Top + nGrfHeight - Fix(nGrfHeight * (_GraphDrawInfo.HBISetting(3) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)) '60 Oct.24.2003
                        If bHBI = True Or bAppInsurance Then
                            gr.DrawLine(IIf(bHBI = True, Pen0_5, PenRed), Rect.X, iBaseY, Rect.X + Rect.Width, iBaseY) '80 Oct.24.2003
                        End If
                        R = -1 : L = -1
                    End If
                Next No
                ' A bed time with no later rise extends the two sleep lines to the right edge.
                If R <> -1 Then
                    Rect.X = Margin_Left + ((R / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * W
                    Rect.Y = Margin_Top
                    Rect.Width = ((_GraphDrawInfo.X1_Low + _GraphDrawInfo.X1_Max - (R / 60)) / _GraphDrawInfo.X1_Max * W)
                    iBaseY = Margin_Top + nGrfHeight - Fix(nGrfHeight * (_GraphDrawInfo.HBISetting(2) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
                    If bHBI = True Or bAppInsurance Then
                        gr.DrawLine(IIf(bHBI = True, Pen0_5, PenRed), Rect.X, iBaseY, Rect.X + Rect.Width, iBaseY) '80 Oct.24.2003
                    End If
                    iBaseY = Margin_Top + nGrfHeight - Fix(nGrfHeight * (_GraphDrawInfo.HBISetting(3) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)) '60 Oct.24.2003
                    If bHBI = True Or bAppInsurance Then
                        gr.DrawLine(IIf(bHBI = True, Pen0_5, PenRed), Rect.X, iBaseY, Rect.X + Rect.Width, iBaseY) '80 Oct.24.2003
                    End If
                    R = -1 : L = -1
                End If
                ' Clears the state for the waking pass, which swaps the roles: R becomes the rise
                ' and L the bed.
                bSetRiseBedTime = False
                R = -1 : L = -1

                '"BP MAP PULSE"
                For No = CInt(Int(_GraphDrawInfo.X1_Low) * 60) To CInt(Int(_GraphDrawInfo.X1_Low + _GraphDrawInfo.X1_Max) * 60)
                    If bSetRiseBedTime = False And Int(No / 60) Mod 24 = Hour(CDate(sBedTime)) And No Mod 60 = Minute(CDate(sBedTime)) Then
                        Rect.X = Margin_Left
                        Rect.Y = Margin_Top
                        Rect.Width = ((No / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * W
                        iBaseY = Margin_Top + nGrfHeight - Fix(nGrfHeight * (_GraphDrawInfo.HBISetting(0) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)) '140 Oct.24.2003
                        If bHBI = True Or bAppInsurance Then
                            gr.DrawLine(IIf(bHBI = True, Pen0_5, PenRed), Rect.X, iBaseY, Rect.X + Rect.Width, iBaseY) '80 Oct.24.2003
                        End If
                        iBaseY = Margin_Top + nGrfHeight - Fix(nGrfHeight * (_GraphDrawInfo.HBISetting(1) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)) '90 Oct.24.2003
                        If bHBI = True Or bAppInsurance Then
                            gr.DrawLine(IIf(bHBI = True, Pen0_5, PenRed), Rect.X, iBaseY, Rect.X + Rect.Width, iBaseY) '80 Oct.24.2003
                        End If
                        bSetRiseBedTime = True
                    End If
                    If Int(No / 60) Mod 24 = Hour(CDate(sRiseTime)) And No Mod 60 = Minute(CDate(sRiseTime)) Then
                        R = No
                        If bSetRiseBedTime = False Then
                            bSetRiseBedTime = True
                        End If
                    End If

                    If Int(No / 60) Mod 24 = Hour(CDate(sBedTime)) And No Mod 60 = Minute(CDate(sBedTime)) Then
                        L = No
                        If bSetRiseBedTime = False Then
                            bSetRiseBedTime = True
                        End If
                    End If
                    If R <> -1 And L <> -1 And R < L Then
                        Rect.X = Margin_Left + ((R / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * W
                        Rect.Y = Margin_Top
                        Rect.Width = ((L - R) / 60) / _GraphDrawInfo.X1_Max * W
                        iBaseY = Margin_Top + nGrfHeight - Fix(nGrfHeight * (_GraphDrawInfo.HBISetting(0) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)) '140 Oct.24.2003
                        If bHBI = True Or bAppInsurance Then
                            gr.DrawLine(IIf(bHBI = True, Pen0_5, PenRed), Rect.X, iBaseY, Rect.X + Rect.Width, iBaseY) '80 Oct.24.2003
                        End If
                        iBaseY = Margin_Top + nGrfHeight - Fix(nGrfHeight * (_GraphDrawInfo.HBISetting(1) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)) '90 Oct.24.2003
                        If bHBI = True Or bAppInsurance Then
                            gr.DrawLine(IIf(bHBI = True, Pen0_5, PenRed), Rect.X, iBaseY, Rect.X + Rect.Width, iBaseY) '80 Oct.24.2003
                        End If
                        R = -1 : L = -1
                    End If
                Next No
                ' Only a rise is left open, so the waking lines run from it to the right edge.
                If L = -1 And R <> -1 Then
                    Rect.X = Margin_Left + ((R / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * W
                    Rect.Y = Margin_Top
                    Rect.Width = ((_GraphDrawInfo.X1_Low + _GraphDrawInfo.X1_Max - (R / 60)) / _GraphDrawInfo.X1_Max * W)
                    iBaseY = Margin_Top + nGrfHeight - Fix(nGrfHeight * (_GraphDrawInfo.HBISetting(0) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)) '140 Oct.24.2003
                    If bHBI = True Or bAppInsurance Then
                        gr.DrawLine(IIf(bHBI = True, Pen0_5, PenRed), Rect.X, iBaseY, Rect.X + Rect.Width, iBaseY) '80 Oct.24.2003
                    End If
                    iBaseY = Margin_Top + nGrfHeight - Fix(nGrfHeight * (_GraphDrawInfo.HBISetting(1) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)) '90 Oct.24.2003
                    If bHBI = True Or bAppInsurance Then
                        gr.DrawLine(IIf(bHBI = True, Pen0_5, PenRed), Rect.X, iBaseY, Rect.X + Rect.Width, iBaseY) '80 Oct.24.2003
                    End If
                    R = -1 : L = -1
                End If
                ' Only a bed is left open, so from it to the right edge the sleep levels (2) and
                ' (3) are drawn, not the waking ones.
                If L <> -1 And R = -1 Then
                    Rect.X = Margin_Left + ((L / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * W
                    Rect.Y = Margin_Top
                    Rect.Width = ((_GraphDrawInfo.X1_Low + _GraphDrawInfo.X1_Max - (L / 60)) / _GraphDrawInfo.X1_Max * W)
                    iBaseY = Margin_Top + nGrfHeight - Fix(nGrfHeight * (_GraphDrawInfo.HBISetting(2) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)) '120 Oct.24.2003
                    If bHBI = True Or bAppInsurance Then
                        gr.DrawLine(IIf(bHBI = True, Pen0_5, PenRed), Rect.X, iBaseY, Rect.X + Rect.Width, iBaseY) '80 Oct.24.2003
                    End If
                    iBaseY = Margin_Top + nGrfHeight - Fix(nGrfHeight * (_GraphDrawInfo.HBISetting(3) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)) '60 Oct.24.2003
                    If bHBI = True Or bAppInsurance Then
                        gr.DrawLine(IIf(bHBI = True, Pen0_5, PenRed), Rect.X, iBaseY, Rect.X + Rect.Width, iBaseY) '80 Oct.24.2003
                    End If
                    R = -1 : L = -1
                End If
                ' Both are set but unpaired. If the bed came first, the later rise starts a waking
                ' segment to the edge. Otherwise the bed is last, and the sleep levels run from it
                ' to the edge.
                If L <> -1 And R <> -1 Then
                    If L < R Then
                        Rect.X = Margin_Left + ((R / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * W
                        Rect.Y = Margin_Top
                        Rect.Width = ((_GraphDrawInfo.X1_Low + _GraphDrawInfo.X1_Max - (R / 60)) / _GraphDrawInfo.X1_Max * W)
                        iBaseY = Margin_Top + nGrfHeight - Fix(nGrfHeight * (_GraphDrawInfo.HBISetting(0) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)) '140 Oct.24.2003
                        If bHBI = True Or bAppInsurance Then
                            gr.DrawLine(IIf(bHBI = True, Pen0_5, PenRed), Rect.X, iBaseY, Rect.X + Rect.Width, iBaseY) '80 Oct.24.2003
                        End If
                        iBaseY = Margin_Top + nGrfHeight - Fix(nGrfHeight * (_GraphDrawInfo.HBISetting(1) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)) '90 Oct.24.2003
                        If bHBI = True Or bAppInsurance Then
                            gr.DrawLine(IIf(bHBI = True, Pen0_5, PenRed), Rect.X, iBaseY, Rect.X + Rect.Width, iBaseY) '80 Oct.24.2003
                        End If
                    Else
                        Rect.X = Margin_Left + ((L / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * W
                        Rect.Y = Margin_Top
                        Rect.Width = ((_GraphDrawInfo.X1_Low + _GraphDrawInfo.X1_Max - (L / 60)) / _GraphDrawInfo.X1_Max * W)
                        iBaseY = Margin_Top + nGrfHeight - Fix(nGrfHeight * (_GraphDrawInfo.HBISetting(2) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)) '120 Oct.24.2003
                        If bHBI = True Or bAppInsurance Then
                            gr.DrawLine(IIf(bHBI = True, Pen0_5, PenRed), Rect.X, iBaseY, Rect.X + Rect.Width, iBaseY) '80 Oct.24.2003
                        End If
                        iBaseY = Margin_Top + nGrfHeight - Fix(nGrfHeight * (_GraphDrawInfo.HBISetting(3) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)) '60 Oct.24.2003
                        If bHBI = True Or bAppInsurance Then
                            gr.DrawLine(IIf(bHBI = True, Pen0_5, PenRed), Rect.X, iBaseY, Rect.X + Rect.Width, iBaseY) '80 Oct.24.2003
                        End If
                    End If
                End If
            End If


            ' The main title is centred over the upper panel and left out in insurance mode. The
            ' lower title is placed H px further down.
            If bAppInsurance = False Then
                gr.DrawString("BP MAP PULSE", Font8, System.Drawing.Brushes.Black, _
                Margin_Left + Fix((W / 2)), 10, strFmt1)                   '10 Oct.14.2003
            End If
            If bDP Then gr.DrawString("DOUBLE PRODUCT", Font8, System.Drawing.Brushes.Black, _
                Margin_Left + Fix((W / 2)), H + 10, strFmt1)             '10 Oct.14.2003

        Catch ex As Exception
            ' Any failure, such as a date string that does not match the locale pattern, ends
            ' drawing at that point, leaves whatever was already drawn on gr, and shows the
            ' message with the caption from resource "C4".
            MsgBox("clsGraphManager:Init_PrintTrend:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
        Finally
            ' All of these objects are created before Try, so none is Nothing here, and they are
            ' released whether drawing succeeded or not.
            Font8.Dispose()
            Font7.Dispose()
            Font6.Dispose()
            strFmt1.Dispose()
            strFmt2.Dispose()
            strFmt3.Dispose()
            penRed3.Dispose()
            Pen1_0.Dispose()
            Pen0_5.Dispose()
            PenRed.Dispose()
            Pen3_0.Dispose()
            Pen1_5.Dispose()
            Pen0_5_grey.Dispose()
            Pen0_1_grey.Dispose()
            Brush.Dispose()
        End Try
    End Sub

End Class
