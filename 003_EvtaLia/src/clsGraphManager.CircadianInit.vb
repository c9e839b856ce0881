' Computes the area a straight segment between two timed readings encloses above or below a pair
' of threshold levels, and paints the fixed frame of a two-panel circadian chart onto the shared
' Graphics object gr. CalcAreaSize2 finds the segment's height at a split time with FxX, and the
' time the segment crosses a threshold with FxY. Its areas come out in reading units multiplied by
' hours. Init_Circadian reads the axis ranges from _GraphDrawInfo and the margin fields, then
' draws sleep shading, grids, axes, a polar grid and the table captions. It therefore needs gr and
' _GraphDrawInfo to be set before it is called.
Partial Public Class clsGraphManager

    ''' <summary>
    ''' L面積を求める(ラインの起伏、面積の増減を考慮して計算)
    '''    A
    '''  \ | ／+Up
    '''   \|/      D
    ''' _　\____ -Down
    '''  　B＼    ／　E
    '''   　　 ＼││_C__│+Up
    '''         ＼│    │-Down
    '''          ＼　　／
    '''           ＼　／
    ''' +は実線(Up部分) -は点線(Down部分)
    ''' </summary>
    ''' <param name="bMode">True:+部分の面積を求める  False:-部分の面積を求める</param>
    ''' <param name="dtDivide">最後に分割する軸のデータ</param>
    ''' <param name="bRiseB">前データがTrueの場合上場</param>
    ''' <param name="bRiseA">後データがTrueの場合上場</param>
    ''' <param name="HBISettingHi">HBISettingの上</param>
    ''' <param name="HBISettingLo">HBISettingの下</param>
    ''' <param name="DataBefore">前データの大きさ</param>
    ''' <param name="DataAfter">後データの大きさ</param>
    ''' <param name="dtBefore">前データの時間</param>
    ''' <param name="dtAfter">後データの時間</param>
    Private Function CalcAreaSize2( _
    ByVal bMode As Boolean, _
    ByVal dtDivide As Date, _
    ByVal bRiseB As Boolean, ByVal bRiseA As Boolean, _
    ByVal HBISettingHi As Single, ByVal HBISettingLo As Single, _
    ByVal DataBefore As Single, ByVal DataAfter As Single, _
    ByVal dtBefore As Date, ByVal dtAfter As Date) As Single

        ' With no elapsed time there is no area. Returning here also keeps FxX and FxY from
        ' dividing by a zero-second span in the branches below.
        If dtBefore = dtAfter Then
            Return 0
        End If

        Dim AreaSize As Single
        Dim dtX As Date
        Dim CalcData_Bottom As Single
        Dim CalcData_Up As Single

        ' Each end point is compared against its own threshold: the upper level when its rise flag
        ' is True, otherwise the lower one. Both are taken before the swap below, so they follow
        ' the caller's Hi/Lo exactly as passed in.
        Dim fAB As Single = IIf(bRiseB, HBISettingHi, HBISettingLo) '前データのHBIラインまでのAB上昇率
        Dim fAC As Single = IIf(bRiseA, HBISettingHi, HBISettingLo)    '後データのHBIラインまでのAC上昇率
        ' This is the segment height at dtDivide by linear interpolation. The three bands below
        ' are chosen by where this split height lies relative to the two levels.
        Dim fAX As Single = FxX(dtBefore, DataBefore, dtAfter, DataAfter, dtDivide) 'ABを２分割したとき分割点の高さ

        ' Orders the two levels so the band tests below are consistent; fAB and fAC already hold
        ' the unswapped values.
        If HBISettingLo > HBISettingHi Then
            Dim buff As Single

            buff = HBISettingHi
            HBISettingHi = HBISettingLo
            HBISettingLo = buff
        End If

        ' Split point at or above the upper level. Each branch adds trapezoids ((h1 + h2) / 2 ×
        ' hours) where both ends of a sub-span are on the measured side, and triangles (h × hours
        ' / 2) where the line crosses a threshold at dtX. Example with fAB = fAC = 120, 140 at
        ' 0:00, 130 at 2:00 and the split at 1:00: fAX = 135, so area = (20 + 15) / 2 × 1 + (15 +
        ' 10) / 2 × 1 = 30. Any combination not listed leaves AreaSize at 0.
        If fAX >= HBISettingHi Then
            If bMode And (DataBefore >= fAB And DataAfter >= fAC) Then
                'HBISettingの上部 AB,AC直線
                AreaSize = (DataBefore - fAB + (fAX - fAB)) / 2 * (DateDiff(DateInterval.Second, dtBefore, dtDivide) / 3600) + _
                                (fAX - fAC + (DataAfter - fAC)) / 2 * (DateDiff(DateInterval.Second, dtDivide, dtAfter) / 3600)
            ElseIf bMode And (DataBefore < fAB And DataAfter >= fAC) Then
                'HBISettingの上部 BC直線
                dtX = FxY(dtBefore, DataBefore, dtDivide, fAX, fAB)
                ' Triangle from the crossing time dtX, where the rising first half meets fAB, up
                ' to the split point.
                AreaSize = ((fAX - fAB) * (DateDiff(DateInterval.Second, dtX, dtDivide) / 3600)) / 2
                AreaSize = AreaSize + (fAX - fAC + (DataAfter - fAC)) / 2 * (DateDiff(DateInterval.Second, dtDivide, dtAfter) / 3600)
            ElseIf bMode And (DataBefore >= fAB And DataAfter < fAC) Then
                'HBISettingの上部 AB部直線
                AreaSize = (DataBefore - fAB + (fAX - fAB)) / 2 * (DateDiff(DateInterval.Second, dtBefore, dtDivide) / 3600)
                ' Crossing time on the second half where the line falls to fAC; only the part
                ' before it counts as above.
                dtX = FxY(dtDivide, fAX, dtAfter, DataAfter, fAC)
                AreaSize = AreaSize + (fAX - fAC) * (DateDiff(DateInterval.Second, dtDivide, dtX) / 3600) / 2
            ElseIf Not bMode And (DataBefore < fAB And DataAfter >= fAC) Then
                'HBISettingの下部 AB　直線
                dtX = FxY(dtBefore, DataBefore, dtDivide, fAX, fAB)
                ' The below-area is only the triangle before the first half climbs through fAB.
                AreaSize = ((fAB - DataBefore) * (DateDiff(DateInterval.Second, dtBefore, dtX) / 3600)) / 2
            ElseIf Not bMode And (DataBefore >= fAB And DataAfter < fAC) Then
                'HBISettingの下部　AC直線
                dtX = FxY(dtDivide, fAX, dtAfter, DataAfter, fAC)
                ' The below-area is only the triangle after the second half drops through fAC.
                AreaSize = ((fAC - DataAfter) * (DateDiff(DateInterval.Second, dtX, dtAfter) / 3600)) / 2
            End If

        ElseIf HBISettingHi > fAX And fAX >= HBISettingLo Then

            ' Split height lies between the levels. The two end values are compared to decide
            ' whether the first half is cut at a crossing and the second kept whole, or the other
            ' way round.
            If bMode And (DataBefore >= fAB And DataAfter >= fAC) Then
                If DataBefore >= DataAfter Then
                    'HBISettingの上部 AB,BC直線
                    dtX = FxY(dtBefore, DataBefore, dtDivide, fAX, fAB)
                    AreaSize = ((DataBefore - fAB) * (DateDiff(DateInterval.Second, dtBefore, dtX) / 3600)) / 2
                    AreaSize = AreaSize + (fAX - fAC + (DataAfter - fAC)) / 2 * (DateDiff(DateInterval.Second, dtDivide, dtAfter) / 3600)
                ElseIf DataAfter >= DataBefore Then
                    'HBISettingの上部 AB,AC直線
                    dtX = FxY(dtDivide, fAX, dtAfter, DataAfter, fAC)
                    AreaSize = (DataBefore - fAB + (fAX - fAB)) / 2 * (DateDiff(DateInterval.Second, dtBefore, dtDivide) / 3600)
                    AreaSize = AreaSize + (DataAfter - fAC) * (DateDiff(DateInterval.Second, dtX, dtAfter) / 3600) / 2
                End If
            ElseIf bMode And (DataBefore < fAB And DataAfter >= fAC) Then
                'HBISettingの上部 BC直線
                AreaSize = (fAX - fAC + (DataAfter - fAC)) / 2 * (DateDiff(DateInterval.Second, dtDivide, dtAfter) / 3600)
            ElseIf bMode And (DataBefore < fAB And DataAfter < fAC) Then
                'HBISettingの上部 AB部直線
                dtX = FxY(dtDivide, fAX, dtAfter, DataAfter, fAC)
                AreaSize = ((fAX - fAC) * (DateDiff(DateInterval.Second, dtDivide, dtX) / 3600)) / 2
            ElseIf bMode And (DataBefore >= fAB And DataAfter < fAC) Then
                'HBISettingの上部 AB,BC部直線
                dtX = FxY(dtBefore, DataBefore, dtDivide, fAX, fAB)
                AreaSize = (DataBefore - fAB + (fAX - fAB)) / 2 * (DateDiff(DateInterval.Second, dtBefore, dtDivide) / 3600)
            ElseIf Not bMode And (DataBefore >= fAB And DataAfter >= fAC) Then
                'HBISettingの下部 AX直線
                dtX = FxY(dtBefore, DataBefore, dtDivide, fAX, fAB)
                ' Below-area between the crossing on the first half and the split point; fAB - fAX
                ' is the depth at the split.
                AreaSize = ((fAB - fAX) * (DateDiff(DateInterval.Second, dtX, dtDivide) / 3600)) / 2
            ElseIf Not bMode And (DataBefore < fAB And DataAfter >= fAC) Then
                'HBISettingの下部 AB部直線
                AreaSize = (fAB - DataBefore + (fAB - fAX)) / 2 * (DateDiff(DateInterval.Second, dtBefore, dtDivide) / 3600)
            ElseIf Not bMode And (DataBefore < fAB And DataAfter < fAC) Then
                'HBISettingの下部 AB,BC部直線
                If DataBefore >= DataAfter Then
                    'AB,BC
                    dtX = FxY(dtDivide, fAX, dtAfter, DataAfter, fAC)
                    AreaSize = (fAB - DataBefore + (fAB - fAX)) / 2 * (DateDiff(DateInterval.Second, dtBefore, dtDivide) / 3600)
                    ' The second half is cut where it drops through fAC, and only the tail below
                    ' it is added as a triangle.
                    AreaSize = AreaSize + (fAC - DataAfter) * (DateDiff(DateInterval.Second, dtX, dtAfter) / 3600) / 2
                ElseIf DataAfter >= DataBefore Then
                    'AB,AC
                    dtX = FxY(dtBefore, DataBefore, dtDivide, fAX, fAB)
                    AreaSize = ((fAB - DataBefore) * (DateDiff(DateInterval.Second, dtBefore, dtX) / 3600)) / 2
                    AreaSize = AreaSize + (fAC - DataAfter + (fAC - fAX)) / 2 * (DateDiff(DateInterval.Second, dtDivide, dtAfter) / 3600)
                End If
            End If
        ElseIf fAX < HBISettingLo Then
            ' Split point is under the lower level, so the above-area can only be a triangle at
            ' one end. The first matching end wins, so when both ends are above their thresholds
            ' only the first half is counted.
            If bMode And DataBefore >= fAB Then
                dtX = FxY(dtBefore, DataBefore, dtDivide, fAX, fAB)
                AreaSize = ((DataBefore - fAB) * (DateDiff(DateInterval.Second, dtBefore, dtX) / 3600)) / 2
            ElseIf bMode And DataAfter >= fAC Then
                dtX = FxY(dtDivide, fAX, dtAfter, DataAfter, fAC)
                AreaSize = ((DataAfter - fAC) * (DateDiff(DateInterval.Second, dtX, dtAfter) / 3600)) / 2
            ElseIf Not bMode And (DataBefore >= fAB And DataAfter < fAC) Then
                dtX = FxY(dtBefore, DataBefore, dtDivide, fAX, fAB)
                AreaSize = ((fAB - fAX) * (DateDiff(DateInterval.Second, dtX, dtDivide) / 3600)) / 2
                ' The second half lies wholly below fAC here, so it is a full trapezoid of the
                ' depths at the split and at the end.
                AreaSize = AreaSize + (fAC - fAX + (fAC - DataAfter)) / 2 * (DateDiff(DateInterval.Second, dtDivide, dtAfter) / 3600)
            ElseIf Not bMode And (DataBefore < fAB And DataAfter >= fAC) Then
                AreaSize = (fAB - DataBefore + (fAB - fAX)) / 2 * (DateDiff(DateInterval.Second, dtBefore, dtDivide) / 3600)
                dtX = FxY(dtDivide, fAX, dtAfter, DataAfter, fAC)
                AreaSize = AreaSize + (fAC - fAX) * (DateDiff(DateInterval.Second, dtDivide, dtX) / 3600) / 2
            ElseIf Not bMode And (DataBefore < fAB And DataAfter < fAC) Then
                ' Both ends are below their thresholds, giving two depth trapezoids, one per half.
                AreaSize = (fAB - DataBefore + (fAB - fAX)) / 2 * (DateDiff(DateInterval.Second, dtBefore, dtDivide) / 3600)
                AreaSize = AreaSize + (fAC - fAX + (fAC - DataAfter)) / 2 * (DateDiff(DateInterval.Second, dtDivide, dtAfter) / 3600)
            End If
        End If

        ' A negative sum is only logged and is still returned unchanged to the caller.
        If AreaSize < 0 Then
            WriteLogFile("clsGraphManager:CalcAreaSize2:Logic error")
        End If

        Return AreaSize

    End Function
    ''' <summary>
    ''' 分割点XXをあたえたときをそれにともなうYYを求める
    ''' </summary>
    Private Function FxX(ByVal X0 As Date, ByVal Y0 As Single, ByVal X1 As Date, ByVal Y1 As Single, ByVal X As Date) As Single
        Dim fCalcRet As Single

        ' A flat segment has the same height everywhere, so Y1 is returned without dividing.
        If Math.Abs(Y1 - Y0) = 0 Then
            Return Y1
        Else
            ' Slope per second times the seconds from X0, plus Y0. Example: 100 at 0 s and 140 at
            ' 3600 s, with X at 1800 s, gives 40 / 3600 × 1800 + 100 = 120. An X outside X0..X1
            ' extrapolates along the same line.
            fCalcRet = ((Y1 - Y0) / DateDiff(DateInterval.Second, X0, X1)) * DateDiff(DateInterval.Second, X0, X) + Y0
            Return fCalcRet
        End If
    End Function

    ''' <summary>
    ''' 分割点YYをあたえたときをそれに伴うXXを求める
    ''' </summary>
    Private Function FxY(ByVal X0 As Date, ByVal Y0 As Single, ByVal X1 As Date, ByVal Y1 As Single, ByVal Y As Single) As Date
        Dim dtCalcRet As Date

        ' A zero-second span has no slope, so the uninitialized Date value is returned instead of
        ' dividing.
        If DateDiff(DateInterval.Second, X0, X1) = 0 Then
            Return dtCalcRet
        End If

        ' Seconds from X0 at which the line reaches Y, found as the height gap divided by the
        ' slope per second. Example: 100 at 0 s, 140 at 3600 s and Y = 120 gives 20 / (40 / 3600)
        ' = 1800 s.
        Dim fBuff As Single = (Y - Y0) / ((Y1 - Y0) / DateDiff(DateInterval.Second, X0, X1))
        dtCalcRet = DateAdd(DateInterval.Second, fBuff, X0)

        Return dtCalcRet
    End Function

#Region "CirCadian Graph Control"

    ''' <summary>
    ''' Circadian Gragh draw
    ''' </summary>
    Public Sub Init_Circadian(ByVal iX As Integer, ByVal iY As Integer, _
                                Optional ByVal sRiseTime As String = "", _
                                Optional ByVal sBedTime As String = "")
        ' Set by the first bed or rise match in the minute scan. The initial fill from the left
        ' edge to the rise time is therefore drawn only when a rise time is met before any bed
        ' time.
        Dim flg As Boolean
        Dim pBlack As New Pen(Color.Black, 1)
        Dim pBlackDot As New Pen(Color.Black, 0.5)
        Dim pGray As New Pen(Color.LightGray, 1)
        Dim pGrayDot As New Pen(Color.LightGray, 0.5)
        Dim drawFont As New Font("Microsoft Sans Serif", 9)
        Dim i As Integer
        Dim Time As Integer
        ' Minute indices of the latest bed and rise matches, -1 while none is pending.
        Dim BedLineNo As Integer = -1
        Dim RiseLineNo As Integer = -1
        Dim iHalfX As Integer
        Dim iWidth As Integer
        Dim iHeight As Integer
        Dim lposX As Integer
        Dim lposY As Integer
        Dim iSpace As Integer
        Dim iCount As Integer
        Dim rect As Rectangle
        Dim drawFormat As New StringFormat
        Dim radious As Single
        Dim r As Single
        Dim sValue As String

        Try

            ' The line chart uses the left half of the iX-wide area; the polar plot is placed in
            ' the right half further down.
            iHalfX = Fix(iX / 2)
            iWidth = iHalfX - Margin_Left - Margin_Right
            iHeight = iY - Margin_Top - Margin_Bottom

            'Check Sleep Time
            If sRiseTime <> "" And sBedTime <> "" Then
                'draw sleeptime area
                BedLineNo = -1
                RiseLineNo = -1
                ' Scans every minute of the X range, which runs from X1_Low to X1_Low + X1_Max in
                ' hours. Taking the hour Mod 24 lets minutes past midnight match the clock times.
                ' CDate throws on unparseable strings, and that error lands in the Catch.
                For i = Int(_GraphDrawInfo.X1_Low) * 60 To Int(_GraphDrawInfo.X1_Low + _GraphDrawInfo.X1_Max) * 60
                    'sleep start
                    If flg = False And Int(CDbl(i) / 60) Mod 24 = Hour(CDate(sRiseTime)) And i Mod 60 = Minute(CDate(sRiseTime)) Then
                        rect.X = Margin_Left
                        rect.Y = Margin_Top
                        ' Width is the fraction of the hour range elapsed at the rise time.
                        rect.Width = CInt(((CDbl(i) / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * iWidth)
                        rect.Height = iY - Margin_Top - Margin_Bottom
                        gr.FillRectangle(Brushes.AntiqueWhite, rect)
                        flg = True
                    End If
                    'sleep end/start
                    If Int(CDbl(i) / 60) Mod 24 = Hour(CDate(sBedTime)) And i Mod 60 = Minute(CDate(sBedTime)) Then
                        BedLineNo = i
                        If flg = False Then
                            flg = True
                        End If
                    End If
                    'sleep end
                    If Int(CDbl(i) / 60) Mod 24 = Hour(CDate(sRiseTime)) And i Mod 60 = Minute(CDate(sRiseTime)) Then
                        RiseLineNo = i
                        If flg = False Then
                            flg = True
                        End If
                    End If
                    ' A pair is filled only when the bed time precedes the rise time. A rise seen
                    ' first stays stored until a later rise overwrites it.
                    If BedLineNo <> -1 And RiseLineNo <> -1 Then
                        If BedLineNo < RiseLineNo Then
                            rect.X = CInt(Margin_Left + (CDbl(BedLineNo) / 60 - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * iWidth)
                            rect.Y = Margin_Top
                            rect.Width = CInt(((CDbl(RiseLineNo) - BedLineNo) / 60) / _GraphDrawInfo.X1_Max * iWidth)
                            rect.Height = iY - Margin_Top - Margin_Bottom
                            gr.FillRectangle(Brushes.AntiqueWhite, rect)
                            BedLineNo = -1
                            RiseLineNo = -1
                        End If
                    End If
                Next
                ' A bed time with no later rise in range is shaded to the right edge. Example:
                ' X1_Low 6, X1_Max 24, bed 23:00, rise 07:00. Minute 420 fills from the left edge
                ' to 1/24 of the width, and minute 1380 records the bed time. No rise follows
                ' before minute 1800, so hours 23 to 30 are filled here.
                If BedLineNo <> -1 Then
                    rect.X = CInt(Margin_Left + (CDbl(BedLineNo) / 60 - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * iWidth)
                    rect.Y = Margin_Top
                    rect.Width = CInt((_GraphDrawInfo.X1_Low + _GraphDrawInfo.X1_Max - (CDbl(BedLineNo) / 60)) / _GraphDrawInfo.X1_Max * iWidth)
                    rect.Height = iY - Margin_Top - Margin_Bottom
                    gr.FillRectangle(Brushes.AntiqueWhite, rect)
                    BedLineNo = -1
                    RiseLineNo = -1
                End If
            End If

            'draw Rine(2) and text
            iSpace = 10
            pGrayDot.DashStyle = Drawing2D.DashStyle.Dot
            drawFormat.Alignment = StringAlignment.Far
            For iCount = 0 To iSpace - 1
                ' Ten dotted rows run from top to bottom. Row iCount is labelled Y1_Low + range /
                ' 10 × (10 - iCount), so the top row shows Y1_Max.
                lposY = CInt(Margin_Top + CDbl(iHeight) / CDbl(iSpace) * iCount)
                gr.DrawLine(pGrayDot, Margin_Left, lposY, Margin_Left + iWidth, lposY)
                gr.DrawString(Format((_GraphDrawInfo.Y1_Low + (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low) / 10 * (iSpace - iCount)), "##0"), drawFont, Brushes.Black, Margin_Left - 3, lposY - 5, drawFormat)
            Next
            ' The bottom row gets no loop pass, so Y1_Low is written at the x-axis here.
            gr.DrawString(Format(_GraphDrawInfo.Y1_Low, "##0"), drawFont, Brushes.Black, Margin_Left - 3, Margin_Top + iHeight - 5, drawFormat)
            'draw Bar(1) and text(6-1)
            iSpace = CInt(_GraphDrawInfo.X1_Max)
            drawFormat.Alignment = StringAlignment.Center
            ' One column per hour. The last vertical is skipped because the right axis line is
            ' drawn over that position below.
            For iCount = 1 To iSpace
                lposX = CInt(Margin_Left + CDbl(iWidth) / CDbl(iSpace) * iCount)
                If iCount < iSpace Then
                    gr.DrawLine(pGrayDot, lposX, Margin_Top, lposX, iY - Margin_Bottom)
                End If
                ' Hour labels wrap once past 24; for example, X1_Low 6 and iCount 20 give 26,
                ' which is shown as 2.
                Time = CInt(_GraphDrawInfo.X1_Low + iCount)
                If Time > 24 Then
                    Time = Time - 24
                End If
                gr.DrawString(CStr(Time), drawFont, Brushes.Black, lposX, iY - Margin_Bottom + 8, drawFormat)
            Next
            gr.DrawString(CStr(_GraphDrawInfo.X1_Low), drawFont, Brushes.Black, Margin_Left, iY - Margin_Bottom + 8, drawFormat)

            'draw axis line(2)
            gr.DrawLine(pBlack, Margin_Left, Margin_Top, Margin_Left, Margin_Top + iHeight)
            gr.DrawLine(pBlack, Margin_Left, Margin_Top + iHeight, Margin_Left + iWidth, Margin_Top + iHeight)
            gr.DrawLine(pBlack, Margin_Left + iWidth, Margin_Top, Margin_Left + iWidth, Margin_Top + iHeight)
            'draw title(4)
            gr.DrawString("BPM(mmHg)", drawFont, Brushes.Black, 3, 5)
            gr.DrawString("PULSE(bpm)", drawFont, Brushes.Black, 3, 18)
            drawFormat.Alignment = StringAlignment.Center
            gr.DrawString("Time(Hour)", drawFont, Brushes.Black, (Margin_Left + iWidth) / 2, iY - Margin_Bottom + 25, drawFormat)
            drawFormat.Alignment = StringAlignment.Center
            gr.DrawString("CosinorAnalysis", drawFont, Brushes.Black, Margin_Left + (iWidth / 2), 5, drawFormat)

            ' The polar plot takes its diameter from the smaller of the reduced chart width and
            ' the chart height, so it fits beside the line chart.
            iWidth = iWidth - 30
            If iWidth <= iHeight Then
                radious = iWidth
            ElseIf iHeight < iWidth Then
                radious = iHeight
            End If
            radious = radious / 2
            ' Crosshair through the circle centre at (iHalfX + Margin_Left + radious, Margin_Top +
            ' radious).
            gr.DrawLine(pBlack, iHalfX + Margin_Left + radious, CSng(Margin_Top), iHalfX + Margin_Left + radious, Margin_Top + (radious * 2))
            gr.DrawLine(pBlack, CSng(iHalfX + Margin_Left), Margin_Top + radious, iHalfX + Margin_Left + radious * 2, Margin_Top + radious)


            drawFormat.Alignment = StringAlignment.Far
            For i = 1 To 3
                ' r is a diameter in thirds of the full diameter, so the outer ring reaches the
                ' crosshair ends. The rings are labelled 20, 40 and 60.
                r = CInt(radious * 2 / 3 * i)
                gr.DrawEllipse(pBlack, iHalfX + Margin_Left + radious - CInt(r / 2), Margin_Top + radious - CInt(r / 2), r, r)
                sValue = CStr(20 * i)
                gr.DrawString(sValue, drawFont, Brushes.Black, iHalfX + Margin_Left + radious + CInt(r / 2) - 3, Margin_Top + radious + 5, drawFormat)
                If i = 2 Then
                    gr.DrawString("mmHg", drawFont, Brushes.Black, iHalfX + Margin_Left + radious + CInt(r / 2) + 3, Margin_Top + radious + 15)
                End If
            Next
            gr.DrawString("0", drawFont, Brushes.Black, iHalfX + Margin_Left + radious - 3, Margin_Top + radious + 5, drawFormat)
            drawFormat.Alignment = StringAlignment.Near
            ' Clock labels run counter-clockwise: 00:00 at the right, 06:00 at the top, 12:00 at
            ' the left and 18:00 at the bottom.
            gr.DrawString("00:00", drawFont, Brushes.Black, iHalfX + Margin_Left + radious * 2 + 3, Margin_Top + radious - 5, drawFormat)
            drawFormat.Alignment = StringAlignment.Center
            gr.DrawString("06:00", drawFont, Brushes.Black, iHalfX + Margin_Left + radious, Margin_Top - 15, drawFormat)
            drawFormat.Alignment = StringAlignment.Far
            gr.DrawString("12:00", drawFont, Brushes.Black, iHalfX + Margin_Left, Margin_Top + radious - 5, drawFormat)
            drawFormat.Alignment = StringAlignment.Center
            gr.DrawString("18:00", drawFont, Brushes.Black, iHalfX + Margin_Left + radious, Margin_Top + radious * 2, drawFormat)

            drawFormat.Alignment = StringAlignment.Center
            gr.DrawString("95% Confidence Interval", drawFont, Brushes.Black, iHalfX + Margin_Left + radious, 5, drawFormat)
            gr.DrawString("Amplitude[mmHg]&AcroPhase[Clock]", drawFont, Brushes.Black, iHalfX + Margin_Left + radious, Margin_Top + radious * 2 + 20, drawFormat)

            drawFormat.Alignment = StringAlignment.Center
            ' Table captions are placed by fixed pixel offsets from the horizontal centre iX / 2
            ' and from the bottom edge iY.
            gr.DrawString("Cosinor Analysis", drawFont, Brushes.Black, CInt(iX / 2), iY - 120, drawFormat)
            gr.DrawString("MESOR[+/-c.i.]", drawFont, Brushes.Black, CInt(iX / 2) - 150, iY - 105, drawFormat)
            gr.DrawString("AMP[+/-c.i.]", drawFont, Brushes.Black, CInt(iX / 2), iY - 105, drawFormat)
            gr.DrawString("Acrophase[+/-c.i.]", drawFont, Brushes.Black, CInt(iX / 2) + 150, iY - 105, drawFormat)
            gr.DrawString("SBP:", drawFont, Brushes.Black, CInt(iX / 2) - 220, iY - 90)
            gr.DrawString("DBP:", drawFont, Brushes.Black, CInt(iX / 2) - 220, iY - 75)
            gr.DrawString("PUL:", drawFont, Brushes.Black, CInt(iX / 2) - 220, iY - 60)

            gr.DrawString("Percent Rhythm", drawFont, Brushes.Black, CInt(iX / 2) - 125, iY - 45, drawFormat)
            gr.DrawString("SBP:", drawFont, Brushes.Black, CInt(iX / 2) - 220, iY - 30)
            gr.DrawString("DBP:", drawFont, Brushes.Black, CInt(iX / 2) - 130, iY - 30)
            gr.DrawString("PUL:", drawFont, Brushes.Black, CInt(iX / 2) - 40, iY - 30)

            gr.DrawString("Variation Index", drawFont, Brushes.Black, CInt(iX / 2) + 150, iY - 45, drawFormat)
            gr.DrawString("SBP:", drawFont, Brushes.Black, CInt(iX / 2) + 100, iY - 30)
            gr.DrawString("DBP:", drawFont, Brushes.Black, CInt(iX / 2) + 180, iY - 30)

        Catch ex As Exception
            ' Any drawing or date-parsing error is shown to the user, with the caption text taken
            ' from resource key C4.
            MsgBox("clsGraphManager:Init_Circadian:" + ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
        Finally
            ' Pens, font and format are created on each call and released here. The Brushes
            ' members used are shared and are not disposed.
            pBlack.Dispose()
            pBlackDot.Dispose()
            pGray.Dispose()
            pGrayDot.Dispose()
            drawFont.Dispose()
            drawFormat.Dispose()
        End Try


    End Sub
#End Region

End Class
