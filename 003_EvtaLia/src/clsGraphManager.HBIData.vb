' Draws a two-part blood pressure chart and totals how far readings stray past threshold lines
' over time. The upper half plots systolic, diastolic and pulse values against one set of limits,
' and the lower half plots the same values against a second set. Each reading's time of day is
' tested against the rise and bed times to choose the awake or asleep limits. DataGraph_HBI draws
' one reading at a time and passes each pair of consecutive readings to CalcAreaSize, or to
' CalcAreaSize2 when the awake state changes between them, to add up four area totals. It then
' prints those totals beside the chart.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Partial Public Class clsGraphManager
	
	'**********************************************************************************
	'   Definitions (Class Variables)
	'**********************************************************************************

    'クラス 1＋2 期　総降圧面積表示
    Public Sub DataGraph_HBI(ByVal iX As Integer, ByVal iY As Integer, Optional ByVal sStartA As String = "", Optional ByVal nPeriodA As Integer = 0, Optional ByVal sRiseTime As String = "", Optional ByVal sBedTime As String = "")

        ' The blue pen draws the lines between readings and the outlines of the dots, and the red
        ' pen draws the bars where a reading passes its limit; the finally block disposes both.
        Dim aTimePen As New System.Drawing.Pen(Color.Blue, 1.0!)
        Dim i, ir, ixDiff, ix2, iy0, iy1, iy2, iy3, iy4, iy5, iy6, iy7, iy8, iy9, iy0_2, iy1_2, iM As Integer
        Dim bFlg As Boolean, b0Flg As Boolean, bPrevFlg As Boolean
        Dim lDiff As Long
        Dim dtPrev As Date
        Dim DataPen As New System.Drawing.Pen(Color.Red, 2.0!)
        Dim dtBaseTime, dtStartTime, dtEndTime, dtRiseTime, dtBedTime, dtPoint, dtChangeTime As Date
        Dim set1, set2, set3, set4 As Single
        Dim Font As New System.Drawing.Font("Microsoft Sans Serif", 9)
        Dim Font2 As New System.Drawing.Font("Microsoft Sans Serif", 8)
        Dim XPrev, XAfter As Integer
        Dim dx, dy, Px, Py, Py2 As Integer
        Dim SBPA, DBPA, PRA_H, PRA_L As Integer
        Dim PrevSBPA, PrevDBPA As Integer
        Dim PrevSBPA_H, PrevSBPA_L, PrevDBPA_H, PrevDBPA_L, PrevPRA_H, PrevPRA_L As Integer

        Dim sFormat As New StringFormat
        Try
            ' The culture name joins sLang with an optional "-" and sArea, such as "en" plus "US"
            ' giving "en-US", and is used only to parse sStartA.
            Dim sLCID As String = sLang & IIf(sArea <> "", "-" & sArea, "")
            Dim ciJp As New System.Globalization.CultureInfo(sLCID, True)

            ' iM is half the chart height, and the chart is split into two stacked halves of equal
            ' size; dx and dy are the plot width and height inside the margins, and Py is the
            ' bottom edge of the upper plot.
            iM = iY \ 2
            dx = iX - (Margin_Left + Margin_Right)
            dy = iY \ 2 - (Margin_Top + Margin_Bottom)
            Px = Margin_Left
            Py = Margin_Top + dy
            '降圧面積データをプリントする際に使用
            Py2 = Margin_Top + dy + iM

            ' The time window is given in hours, and a value of 0 or more than 24 becomes 24.
            If nPeriodA > 24 Or nPeriodA = 0 Then
                nPeriodA = 24
            End If

            If sStartA = "" Then
                ' The start is the first reading's time cut back to the whole hour.
                dtStartTime = _MeasureResult(0).dtMeasDate
                dtStartTime = DateAdd(DateInterval.Minute, -dtStartTime.Minute, dtStartTime)
                dtStartTime = DateAdd(DateInterval.Second, -dtStartTime.Second, dtStartTime)
            Else
                ' An explicit start is parsed with the date pattern from ChgDateFormatNo followed
                ' by a 24-hour time.
                dtStartTime = DateTime.ParseExact(sStartA, ChgDateFormatNo(sLang, sArea) & " HH:mm:ss", ciJp, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
            End If
            '時間軸
            dtEndTime = DateAdd(DateInterval.Hour, nPeriodA, dtStartTime)

            ' The x scale spans X1_Max hours expressed in minutes, across the full plot width,
            ' whatever the value of nPeriodA.
            ix2 = _GraphDrawInfo.X1_Max * 60

            ' Each limit is mapped to a pixel row with the same linear scale as the readings; with
            ' dy=200, Y1_Low=0, Y1_Max=200 and a limit of 135, the row is Py-135.
            iy2 = Py - Fix(dy * (_GraphDrawInfo.HBISetting(0) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
            iy3 = Py - Fix(dy * (_GraphDrawInfo.HBISetting(1) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
            iy4 = Py - Fix(dy * (_GraphDrawInfo.HBISetting(2) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
            iy5 = Py - Fix(dy * (_GraphDrawInfo.HBISetting(3) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
            ' The lower-half limits use Py2 as their baseline, so they sit exactly iM pixels below
            ' where the same value would appear in the upper half.
            iy6 = Py2 - Fix(dy * (_GraphDrawInfo.HBISetting(4) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
            iy7 = Py2 - Fix(dy * (_GraphDrawInfo.HBISetting(5) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
            iy8 = Py2 - Fix(dy * (_GraphDrawInfo.HBISetting(6) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
            iy9 = Py2 - Fix(dy * (_GraphDrawInfo.HBISetting(7) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
            ' Only the hour and minute are kept, so the limits repeat every day; both times must
            ' be given, otherwise both become midnight.
            If sRiseTime <> "" And sBedTime <> "" Then
                dtRiseTime = CDate(CDate(sRiseTime).ToString("HH:mm"))
                dtBedTime = CDate(CDate(sBedTime).ToString("HH:mm"))
            Else
                dtRiseTime = CDate("00:00:00")
                dtBedTime = CDate("00:00:00")
            End If

            ' ir is never assigned here, so the loop starts at index 0; readings must be in time
            ' order, because each one is paired with the reading kept from the previous pass.
            For i = ir To UBound(_MeasureResult)
                'Memo:ツールチップのティック計算部分と同期を取る必要あり
                If _MeasureResult(i).bExclude = False Or _MeasureResult(i).bExclude = True And _PatientData(0).Exclude = False Then
                    lDiff = DateDiff(DateInterval.Minute, dtStartTime, _MeasureResult(i).dtMeasDate)

                    ' Readings before the start are skipped entirely, while readings at or after
                    ' the end are not drawn but still become the previous reading for the next
                    ' pair.
                    If lDiff >= 0 Then
                        SBPA = _MeasureResult(i).iSYS
                        DBPA = _MeasureResult(i).iDIA
                        If dtStartTime <= _MeasureResult(i).dtMeasDate And _MeasureResult(i).dtMeasDate < dtEndTime Then
                            ' A reading 720 minutes after the start with ix2=1440 and dx=1000
                            ' lands at Px+500; the integer division truncates to whole pixels.
                            XAfter = Px + lDiff * dx \ ix2
                            ' Each plotted row is clamped to its own half, so values outside
                            ' Y1_Low..Y1_Max are drawn on the edge of that half.
                            iy1 = Py - Fix(dy * (_MeasureResult(i).iSYS - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
                            If iy1 <= Py - dy Then
                                iy1 = Py - dy
                            ElseIf iy1 >= Py Then
                                iy1 = Py
                            End If
                            iy1_2 = Py2 - Fix(dy * (_MeasureResult(i).iSYS - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
                            If iy1_2 <= Py2 - dy Then
                                iy1_2 = Py2 - dy
                            ElseIf iy1_2 >= Py2 Then
                                iy1_2 = Py2
                            End If
                            iy0 = Py - Fix(dy * (_MeasureResult(i).iDIA - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
                            If iy0 <= Py - dy Then
                                iy0 = Py - dy
                            ElseIf iy0 >= Py Then
                                iy0 = Py
                            End If
                            iy0_2 = Py2 - Fix(dy * (_MeasureResult(i).iDIA - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
                            If iy0_2 <= Py2 - dy Then
                                iy0_2 = Py2 - dy
                            ElseIf iy0_2 >= Py2 Then
                                iy0_2 = Py2
                            End If
                            PRA_H = Py - Fix(dy * (_MeasureResult(i).iPR - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
                            If PRA_H <= Py - dy Then
                                PRA_H = Py - dy
                            ElseIf PRA_H >= Py Then
                                PRA_H = Py
                            End If
                            PRA_L = Py2 - Fix(dy * (_MeasureResult(i).iPR - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
                            If PRA_L <= Py2 - dy Then
                                PRA_L = Py2 - dy
                            ElseIf PRA_L >= Py2 Then
                                PRA_L = Py2
                            End If

                            ' Keeping only the time of day with the seconds zeroed gives the same
                            ' base date as dtRiseTime and dtBedTime, so they compare as clock
                            ' times.
                            dtPoint = CDate(Format(_MeasureResult(i).dtMeasDate, "HH:mm:00"))

                            b0Flg = True
                            ' With rise 07:00 and bed 23:00, the awake period is 07:00 up to
                            ' 23:00; with rise 07:00 and bed 01:00, only 01:00 up to 07:00 is
                            ' asleep.
                            If dtRiseTime < dtBedTime Then
                                If dtRiseTime <= dtPoint And dtPoint < dtBedTime Then
                                    bFlg = True
                                Else
                                    bFlg = False
                                End If
                            ElseIf dtRiseTime > dtBedTime Then
                                If dtBedTime <= dtPoint And dtPoint < dtRiseTime Then
                                    bFlg = False
                                Else
                                    bFlg = True
                                End If
                            Else
                                ' Equal rise and bed times turn off the limit bars and the area
                                ' totals, and bFlg keeps whatever value it had before.
                                b0Flg = False
                            End If

                            If b0Flg Then
                                '収縮期最大
                                If IIf(bFlg, iy2, iy4) >= iy1 Then
                                    gr.DrawLine(DataPen, XAfter, IIf(bFlg, iy2, iy4), XAfter, iy1)
                                End If
                                '拡張期最大
                                If IIf(bFlg, iy3, iy5) >= iy0 Then
                                    gr.DrawLine(DataPen, XAfter, IIf(bFlg, iy3, iy5), XAfter, iy0)
                                End If
                                '収縮期最小
                                If IIf(bFlg, iy6, iy8) <= iy1_2 Then
                                    gr.DrawLine(DataPen, XAfter, IIf(bFlg, iy6, iy8), XAfter, iy1_2)
                                End If
                                '拡張期最小
                                If IIf(bFlg, iy7, iy9) <= iy0_2 Then
                                    gr.DrawLine(DataPen, XAfter, IIf(bFlg, iy7, iy9), XAfter, iy0_2)
                                End If
                            End If

                            ' XPrev starts at 0, so the first drawn reading gets only its bars and
                            ' dot; the area totals and connecting lines need a predecessor.
                            If XPrev > 0 Then
                                '直前の点とXタイミング差
                                ixDiff = DateDiff(DateInterval.Second, dtPrev, _MeasureResult(i).dtMeasDate)

                                If b0Flg Then
                                    ' The awake state changed between the two readings, so the
                                    ' limit changes at bed time (awake to asleep) or at rise time
                                    ' (asleep to awake).
                                    If bPrevFlg <> bFlg Then
                                        If bPrevFlg And Not bFlg Then
                                            dtChangeTime = dtBedTime
                                        ElseIf Not bPrevFlg And bFlg Then
                                            dtChangeTime = dtRiseTime
                                        End If
                                        ' Zeroing dtPrev's time and adding the change hour and
                                        ' minute places the change moment on the previous
                                        ' reading's date.
                                        dtBaseTime = DateAdd(DateInterval.Hour, -dtPrev.Hour, dtPrev)
                                        dtBaseTime = DateAdd(DateInterval.Minute, -dtBaseTime.Minute, dtBaseTime)
                                        dtBaseTime = DateAdd(DateInterval.Second, -dtBaseTime.Second, dtBaseTime)
                                        dtBaseTime = DateAdd(DateInterval.Hour, dtChangeTime.Hour, dtBaseTime)
                                        dtBaseTime = DateAdd(DateInterval.Minute, dtChangeTime.Minute, dtBaseTime)
                                        dtChangeTime = dtBaseTime
                                        ' Example: prev 23:30 on day 1, current 07:30 on day 2,
                                        ' rise 07:00; day 1 07:00 falls before prev, so the change
                                        ' moves to 07:00 on day 2.
                                        If DateDiff(DateInterval.Day, dtPrev, _MeasureResult(i).dtMeasDate) <> 0 AndAlso (dtPrev > dtChangeTime Or dtChangeTime > _MeasureResult(i).dtMeasDate) Then
                                            dtChangeTime = CDate(Format(_MeasureResult(i).dtMeasDate, "yyyy-MM-dd") & " " & Format(dtChangeTime, "HH:mm:00"))
                                        End If
                                        ' A change that falls exactly on the current reading
                                        ' leaves the whole segment in the previous state, so both
                                        ' flags passed are bPrevFlg.
                                        If dtChangeTime = _MeasureResult(i).dtMeasDate Then
                                            set1 += CalcAreaSize(True, ixDiff, bPrevFlg, bPrevFlg, _GraphDrawInfo.HBISetting(0), _GraphDrawInfo.HBISetting(2), PrevSBPA, SBPA, dtPrev, _MeasureResult(i).dtMeasDate)
                                            set2 += CalcAreaSize(True, ixDiff, bPrevFlg, bPrevFlg, _GraphDrawInfo.HBISetting(1), _GraphDrawInfo.HBISetting(3), PrevDBPA, DBPA, dtPrev, _MeasureResult(i).dtMeasDate)
                                            set3 += CalcAreaSize(False, ixDiff, bPrevFlg, bPrevFlg, _GraphDrawInfo.HBISetting(4), _GraphDrawInfo.HBISetting(6), PrevSBPA, SBPA, dtPrev, _MeasureResult(i).dtMeasDate)
                                            set4 += CalcAreaSize(False, ixDiff, bPrevFlg, bPrevFlg, _GraphDrawInfo.HBISetting(5), _GraphDrawInfo.HBISetting(7), PrevDBPA, DBPA, dtPrev, _MeasureResult(i).dtMeasDate)
                                        Else
                                            ' CalcAreaSize2 receives the change moment and both
                                            ' flags so that it can split the segment between the
                                            ' two sets of limits.
                                            set1 += CalcAreaSize2(True, dtChangeTime, bPrevFlg, bFlg, _GraphDrawInfo.HBISetting(0), _GraphDrawInfo.HBISetting(2), PrevSBPA, SBPA, dtPrev, _MeasureResult(i).dtMeasDate)
                                            set2 += CalcAreaSize2(True, dtChangeTime, bPrevFlg, bFlg, _GraphDrawInfo.HBISetting(1), _GraphDrawInfo.HBISetting(3), PrevDBPA, DBPA, dtPrev, _MeasureResult(i).dtMeasDate)
                                            set3 += CalcAreaSize2(False, dtChangeTime, bPrevFlg, bFlg, _GraphDrawInfo.HBISetting(4), _GraphDrawInfo.HBISetting(6), PrevSBPA, SBPA, dtPrev, _MeasureResult(i).dtMeasDate)
                                            set4 += CalcAreaSize2(False, dtChangeTime, bPrevFlg, bFlg, _GraphDrawInfo.HBISetting(5), _GraphDrawInfo.HBISetting(7), PrevDBPA, DBPA, dtPrev, _MeasureResult(i).dtMeasDate)
                                        End If
                                    Else
                                        ' Here bPrevFlg equals bFlg, so both ends of the segment
                                        ' use the same limit.
                                        set1 += CalcAreaSize(True, ixDiff, bPrevFlg, bFlg, _GraphDrawInfo.HBISetting(0), _GraphDrawInfo.HBISetting(2), PrevSBPA, SBPA, dtPrev, _MeasureResult(i).dtMeasDate)
                                        set2 += CalcAreaSize(True, ixDiff, bPrevFlg, bFlg, _GraphDrawInfo.HBISetting(1), _GraphDrawInfo.HBISetting(3), PrevDBPA, DBPA, dtPrev, _MeasureResult(i).dtMeasDate)
                                        set3 += CalcAreaSize(False, ixDiff, bPrevFlg, bFlg, _GraphDrawInfo.HBISetting(4), _GraphDrawInfo.HBISetting(6), PrevSBPA, SBPA, dtPrev, _MeasureResult(i).dtMeasDate)
                                        set4 += CalcAreaSize(False, ixDiff, bPrevFlg, bFlg, _GraphDrawInfo.HBISetting(5), _GraphDrawInfo.HBISetting(7), PrevDBPA, DBPA, dtPrev, _MeasureResult(i).dtMeasDate)
                                    End If
                                End If

                                '収縮期最大
                                gr.DrawLine(aTimePen, XPrev, PrevSBPA_H, XAfter, iy1)
                                '収縮期最小
                                gr.DrawLine(aTimePen, XPrev, PrevSBPA_L, XAfter, iy1_2)
                                '拡張期最大
                                gr.DrawLine(aTimePen, XPrev, PrevDBPA_H, XAfter, iy0)
                                '拡張期最小
                                gr.DrawLine(aTimePen, XPrev, PrevDBPA_L, XAfter, iy0_2)
                            End If

                            ' Pulse rate is drawn as a gold dot in both halves, using the same y
                            ' scale as the pressure readings.
                            gr.FillEllipse(Brushes.Gold, XAfter - 3, PRA_H - 3, 6, 6)
                            gr.DrawEllipse(aTimePen, XAfter - 3, PRA_H - 3, 6, 6)
                            gr.FillEllipse(Brushes.Gold, XAfter - 3, PRA_L - 3, 6, 6)
                            gr.DrawEllipse(aTimePen, XAfter - 3, PRA_L - 3, 6, 6)
                        End If
                        '最終点を保存
                        XPrev = XAfter
                        PrevSBPA_H = iy1
                        PrevSBPA_L = iy1_2
                        PrevDBPA_H = iy0
                        PrevDBPA_L = iy0_2
                        PrevPRA_H = PRA_H
                        PrevPRA_L = PRA_L
                        ' The raw values, not the pixel rows, are kept as the start values for the
                        ' next area segment.
                        PrevSBPA = SBPA
                        PrevDBPA = DBPA
                        dtPrev = _MeasureResult(i).dtMeasDate
                        bPrevFlg = bFlg
                    End If
                End If

            Next i

            '降圧面積　値
            sFormat.Alignment = StringAlignment.Far
            ' Far alignment makes each number end at this x, and the unit label drawn without
            ' sFormat starts at the same x, so the label sits to the right of its number.
            gr.DrawString(Format(set1, "####0.0"), Font, Brushes.Black, Margin_Left + dx + 80, Margin_Top + 10 + 30, sFormat)
            gr.DrawString(Format(set2, "####0.0"), Font, Brushes.Black, Margin_Left + dx + 80, Margin_Top + 10 + 90, sFormat)

            gr.DrawString(Format(set3, "####0.0"), Font, Brushes.Black, Margin_Left + dx + 80, Margin_Top + 10 + 30 + iM, sFormat)
            gr.DrawString(Format(set4, "####0.0"), Font, Brushes.Black, Margin_Left + dx + 80, Margin_Top + 10 + 90 + iM, sFormat)

            gr.DrawString("mmHg.h/day", Font2, Brushes.Black, Margin_Left + dx + 80, Margin_Top + 12 + 30)
            gr.DrawString("mmHg.h/day", Font2, Brushes.Black, Margin_Left + dx + 80, Margin_Top + 12 + 90)

            gr.DrawString("mmHg.h/day", Font2, Brushes.Black, Margin_Left + dx + 80, Margin_Top + 12 + 30 + iM)
            gr.DrawString("mmHg.h/day", Font2, Brushes.Black, Margin_Left + dx + 80, Margin_Top + 12 + 90 + iM)

        Catch ex As Exception
            ' Any error stops the rest of the drawing and shows a message, but whatever was drawn
            ' before the error stays on the graphics surface.
            MsgBox("clsGraphManager:DataGraph_HBI:" & ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, rm.GetString("C4"))
        Finally
            ' These objects are created before the Try block, so they are disposed whether or not
            ' drawing succeeded.
            aTimePen.Dispose()
            DataPen.Dispose()
            Font.Dispose()
            Font2.Dispose()
            sFormat.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the area, in mmHg·h, between two readings and a limit line: the area above the limit
    ''' when bMode is True, or below it when bMode is False.
    ''' </summary>
    Private Function CalcAreaSize(ByVal bMode As Boolean, ByVal iTimeInterval As Single, ByVal bRiseB As Boolean, ByVal bRiseA As Boolean, ByVal HBISettingHi As Single, ByVal HBISettingLo As Single, ByVal DataBefore As Single, ByVal DataAfter As Single, ByVal dtBefore As Date, ByVal dtAfter As Date) As Single
        ' Two readings at the same time enclose no area.
        If dtBefore = dtAfter Then Return 0

        Dim AreaSize As Single
        Dim dtFxy As Date
        Dim HBISetting_HiLoChg As Single
        Dim AfterRiseTime, WorkD As Single

        '目標血圧値と起床,就寝時刻より起床時か否かを返す
        AfterRiseTime = IIf(bRiseB, HBISettingHi, HBISettingLo)
        ' The limit at the start of the segment depends on bRiseB and the limit at the end depends
        ' on bRiseA, so the line may step between the two ends.
        HBISetting_HiLoChg = IIf(bRiseA, HBISettingHi, HBISettingLo)

        If HBISettingLo > HBISettingHi Then
            WorkD = HBISettingHi
            HBISettingHi = HBISettingLo
            HBISettingLo = WorkD
        End If

        ' When both ends are on the same side of the limit, the segment adds nothing if that side
        ' is the wrong one, or a full trapezoid if it is the right one.
        If bMode And DataBefore < AfterRiseTime And DataAfter < HBISetting_HiLoChg Then
            AreaSize = 0
        ElseIf bMode And DataBefore >= AfterRiseTime And DataAfter >= HBISetting_HiLoChg Then
            ' Example: before 150, after 140, limit 135 at both ends, interval 1800 s gives
            ' (15+5)/2×0.5 = 5.0.
            AreaSize = ((DataBefore - AfterRiseTime) + (DataAfter - HBISetting_HiLoChg)) / 2 * (iTimeInterval / 3600)
        ElseIf bMode = False And DataBefore > AfterRiseTime And DataAfter > HBISetting_HiLoChg Then
            AreaSize = 0
        ElseIf bMode = False And DataBefore <= AfterRiseTime And DataAfter <= HBISetting_HiLoChg Then
            ' The below-limit case mirrors the above-limit case, using limit minus reading.
            AreaSize = ((AfterRiseTime - DataBefore) + (HBISetting_HiLoChg - DataAfter)) / 2 * (iTimeInterval / 3600)
        Else
            ' When the readings fall on opposite sides of the limit, only a triangle counts, and
            ' its other corner is the time FxY returns for the two readings and the end limit.
            dtFxy = FxY(dtBefore, DataBefore, dtAfter, DataAfter, HBISetting_HiLoChg)
            If bMode And DataBefore >= AfterRiseTime Then
                ' Example: before 150, limit 135, and FxY 20 minutes after the earlier reading
                ' gives 15×(1200/3600)/2 = 2.5.
                AreaSize = ((DataBefore - AfterRiseTime) * (DateDiff(DateInterval.Second, dtBefore, dtFxy) / 3600)) / 2
            ElseIf bMode And DataAfter >= HBISetting_HiLoChg Then
                AreaSize = ((DataAfter - HBISetting_HiLoChg) * (DateDiff(DateInterval.Second, dtFxy, dtAfter) / 3600)) / 2
            ElseIf bMode = False And DataBefore <= AfterRiseTime Then
                AreaSize = ((AfterRiseTime - DataBefore) * (DateDiff(DateInterval.Second, dtBefore, dtFxy) / 3600)) / 2
            ElseIf bMode = False And DataAfter <= HBISetting_HiLoChg Then
                AreaSize = ((HBISetting_HiLoChg - DataAfter) * (DateDiff(DateInterval.Second, dtFxy, dtAfter) / 3600)) / 2
            End If
        End If
        ' A negative area is written to the log but is still returned and added to the total.
        If AreaSize < 0 Then WriteLogFile("clsGraphManager:CalcAreaSize:Logic error")

        Return AreaSize

    End Function
End Class
