' Draws two correlation scatter plots side by side from the shared _MeasureResult records:
' systolic against diastolic in the left half of the canvas and systolic against pulse in the
' right half. DataGraph_Correlation parses a start time and a period in hours into a time window,
' then works only on records that fall in that window and are not flagged bExclude. It prints each
' series' mean and standard deviation, plots a dot per record, and asks Calc_Approximation for a
' least-squares line and correlation for each plot. Axis ranges come from _GraphDrawInfo, and all
' drawing goes to the shared gr surface, scaled within the Margin_* values.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class clsGraphManager
    '計測データ

    '************************************************************************************************
    '機能：相関グラフの描画
    '************************************************************************************************
    Private Sub DataGraph_Correlation(ByVal iX As Integer, ByVal iY As Integer, Optional ByVal nAnalyzeMode As Integer = 0, Optional ByVal sStartPart As String = "", Optional ByVal nPeriodPart As Integer = 0)
        ' Slope, intercept and correlation coefficient, filled by Calc_Approximation through
        ' ByRef. They start at zero, so if the diastolic fit is skipped the equation label prints
        ' zeros.
        Dim A As Double
        Dim B As Double
        Dim R As Double

        ' Both fonts and the string format are disposed in the Finally block, so they are released
        ' even if drawing throws.
        Dim fntSmallPrint As New System.Drawing.Font("Microsoft Sans Serif", 9)
        Dim fntSmallPrint2 As New System.Drawing.Font("Microsoft Sans Serif", 8)

        '平均(計測値)
        Dim iSYS_ave As Single
        ' iDIA_ave and iSYS_ave are reused after the statistics panel as the pixel X and Y of each
        ' dot and of the equation labels.
        Dim iDIA_ave As Single
        Dim iPR_ave As Single
        '分散(計測値)
        Dim iSYS_deviation As Single
        ' Each of these first collects a sum of squared deviations, then is turned into a sample
        ' standard deviation, or into the -99999 marker when there is only one record.
        Dim iDIA_deviation As Single
        Dim iPR_deviation As Single

        Dim i As Integer
        Dim iW As Integer
        Dim iH As Integer
        Dim iRaw As Integer
        Dim iColumn As Integer
        Dim iGraphW As Integer
        Dim iMargin_Left As Integer
        Dim iMargin_Top As Integer

        Dim X1 As Single
        Dim X2 As Single
        Dim Y1 As Single
        Dim Y2 As Single

        ' Sums are held as Long so adding many integer readings cannot overflow before the
        ' division that gives the mean.
        Dim lSYS_sum As Long 'データ合計(SYS)
        Dim lDIA_sum As Long 'データ合計(DIA)
        Dim lPR_sum As Long 'データ合計(PR)
        Dim nCnt As Integer 'データ数
        Dim nAveCnt As Integer 'データ数(平均)

        Dim sWork As String
        Dim sng_format As New System.Drawing.StringFormat 'String format object
        Dim cultDef As System.Globalization.CultureInfo

        Try
            Dim sMark As String

            ' Builds a culture name from the language, adding "-" and the area only when an area
            ' is set: "en" with "US" gives "en-US", and "en" with an empty area gives "en".
            sMark = sLang & CStr(IIf(sArea <> "", "-" & sArea, ""))
            'CultureInfo オブジェクトの生成
            cultDef = New System.Globalization.CultureInfo(sMark, True)

            Dim dtStart As Date
            Dim dtEnd As Date
            ' The start text must match the culture's date pattern from ChgDateFormatNo followed
            ' by " HH:mm:ss". A mismatch throws, skips all drawing and ends in the message box in
            ' the Catch block.
            dtStart = Date.ParseExact(sStartPart, "" & ChgDateFormatNo(sLang, sArea) & " HH:mm:ss", cultDef, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
            ' The window is half-open, [dtStart, dtEnd): a record stamped exactly at dtEnd is left
            ' out. For example, a start of 08:00 with nPeriodPart = 24 covers up to 07:59:59 the
            ' next day.
            dtEnd = DateAdd(DateInterval.Hour, nPeriodPart, dtStart)

            ' Each plot gets half the canvas width. The plot area is then made square by shrinking
            ' the longer side. With iX = 800, Margin_Left = 50, Margin_Right = 30, iY = 400 and
            ' top/bottom margins of 40 and 60, iW = 320 and iH = 300, so iW becomes 300.
            iGraphW = Fix(iX / 2)
            iW = iGraphW - Margin_Left - Margin_Right
            iH = iY - Margin_Top - Margin_Bottom
            If iW < iH Then
                iMargin_Top = Fix((iH - iW) / 2)
                iH = iW
            ElseIf iW > iH Then
                iW = iH
            End If
            iMargin_Left = Margin_Left
            ' iMargin_Top becomes the pixel row of the plot's bottom edge, which is the Y-axis
            ' minimum. Y coordinates are computed by subtracting from it, because screen Y grows
            ' downward. In the example above it is 40 + 300 = 340.
            iMargin_Top = Margin_Top + iH

            '------------------------------------------------------------------
            'SYS/DIAの平均値を求める
            'iSYS_ave, iDIA_ave
            '-----------------------------------------------------------------
            For i = LBound(_MeasureResult) To UBound(_MeasureResult)
                ' The same filter (inside the time window and not excluded) is repeated in every
                ' pass here and in Calc_Approximation. Changing it in one place without the others
                ' makes the printed statistics, the dot count and the fit disagree.
                If ((dtStart <= _MeasureResult(i).dtMeasDate) And (_MeasureResult(i).dtMeasDate < dtEnd)) Then
                    If _MeasureResult(i).bExclude = False Then
                        nAveCnt = nAveCnt + 1 'Select the data only
                        lSYS_sum = lSYS_sum + _MeasureResult(i).iSYS
                        lDIA_sum = lDIA_sum + _MeasureResult(i).iDIA
                        lPR_sum = lPR_sum + _MeasureResult(i).iPR
                    End If
                End If
            Next
            ' With no matching records, the whole statistics panel is skipped and nothing divides
            ' by zero.
            If nAveCnt <> 0 Then
                iSYS_ave = lSYS_sum / nAveCnt
                iDIA_ave = lDIA_sum / nAveCnt
                iPR_ave = lPR_sum / nAveCnt

                'SYS/DIAの分散
                For i = LBound(_MeasureResult) To UBound(_MeasureResult)
                    If ((dtStart <= _MeasureResult(i).dtMeasDate) And (_MeasureResult(i).dtMeasDate < dtEnd)) Then
                        If _MeasureResult(i).bExclude = False Then
                            ' Adds the squared distances from the mean. Readings of 120, 130 and
                            ' 140 around a mean of 130 give 100 + 0 + 100 = 200.
                            iSYS_deviation = iSYS_deviation + (_MeasureResult(i).iSYS - iSYS_ave) ^ 2
                            iDIA_deviation = iDIA_deviation + (_MeasureResult(i).iDIA - iDIA_ave) ^ 2
                            iPR_deviation = iPR_deviation + (_MeasureResult(i).iPR - iPR_ave) ^ 2
                        End If
                    End If
                Next
                ' Sample standard deviation with n - 1. For the readings above, sqrt(200 / 2) =
                ' 10. A single record cannot give one, so it is marked -99999 and later printed as
                ' "----".
                If nAveCnt > 1 Then
                    iSYS_deviation = Math.Sqrt(iSYS_deviation / (nAveCnt - 1))
                    iDIA_deviation = Math.Sqrt(iDIA_deviation / (nAveCnt - 1))
                    iPR_deviation = Math.Sqrt(iPR_deviation / (nAveCnt - 1))
                Else
                    iSYS_deviation = -99999
                    iDIA_deviation = -99999
                    iPR_deviation = -99999
                End If

                sng_format.Alignment = StringAlignment.Near
                ' The statistics panel sits in the gap between the left plot's right edge and the
                ' middle of the canvas. Row labels are at 5% of that gap, and rows are at 42.5%,
                ' 50% and 57.5% of the plot height.
                gr.DrawString("SYS", fntSmallPrint2, System.Drawing.Brushes.Black, Margin_Left + iW + Fix((iGraphW - iW) * 0.05), Margin_Top + Fix(iH * 0.425), sng_format)
                gr.DrawString("DIA", fntSmallPrint2, System.Drawing.Brushes.Black, Margin_Left + iW + Fix((iGraphW - iW) * 0.05), Margin_Top + Fix(iH * 0.5), sng_format)
                gr.DrawString("PUL", fntSmallPrint2, System.Drawing.Brushes.Black, Margin_Left + iW + Fix((iGraphW - iW) * 0.05), Margin_Top + Fix(iH * 0.575), sng_format)

                sng_format.Alignment = StringAlignment.Far
                ' Column headers sit a row above the values. The mean column is right-aligned at
                ' 50% of the gap and the deviation column at 70%.
                gr.DrawString("m ", fntSmallPrint2, System.Drawing.Brushes.Black, Margin_Left + iW + Fix((iGraphW - iW) * 0.5), Margin_Top + Fix(iH * 0.325), sng_format)
                gr.DrawString("s' ", fntSmallPrint2, System.Drawing.Brushes.Black, Margin_Left + iW + Fix((iGraphW - iW) * 0.7), Margin_Top + Fix(iH * 0.325), sng_format)

                ' Values are drawn in dark blue when nAnalyzeMode is 0 and in dark red otherwise,
                ' with one decimal place.
                sWork = Format(iSYS_ave, "###0.0")
                gr.DrawString(sWork, fntSmallPrint2, IIf(nAnalyzeMode = 0, System.Drawing.Brushes.DarkBlue, System.Drawing.Brushes.DarkRed), Margin_Left + iW + Fix((iGraphW - iW) * 0.5), Margin_Top + Fix(iH * 0.425), sng_format)
                sWork = Format(iDIA_ave, "###0.0")
                gr.DrawString(sWork, fntSmallPrint2, IIf(nAnalyzeMode = 0, System.Drawing.Brushes.DarkBlue, System.Drawing.Brushes.DarkRed), Margin_Left + iW + Fix((iGraphW - iW) * 0.5), Margin_Top + Fix(iH * 0.5), sng_format)
                sWork = Format(iPR_ave, "###0.0")
                gr.DrawString(sWork, fntSmallPrint2, IIf(nAnalyzeMode = 0, System.Drawing.Brushes.DarkBlue, System.Drawing.Brushes.DarkRed), Margin_Left + iW + Fix((iGraphW - iW) * 0.5), Margin_Top + Fix(iH * 0.575), sng_format)

                ' The -99999 marker set for a single record is shown as "----" instead of a
                ' number.
                sWork = CType(IIf(iSYS_deviation = -99999, "----", Format(iSYS_deviation, "###0.0")), String)
                gr.DrawString(sWork, fntSmallPrint2, IIf(nAnalyzeMode = 0, System.Drawing.Brushes.DarkBlue, System.Drawing.Brushes.DarkRed), Margin_Left + iW + Fix((iGraphW - iW) * 0.7), Margin_Top + Fix(iH * 0.425), sng_format)
                sWork = CType(IIf(iDIA_deviation = -99999, "----", Format(iDIA_deviation, "###0.0")), String)
                gr.DrawString(sWork, fntSmallPrint2, IIf(nAnalyzeMode = 0, System.Drawing.Brushes.DarkBlue, System.Drawing.Brushes.DarkRed), Margin_Left + iW + Fix((iGraphW - iW) * 0.7), Margin_Top + Fix(iH * 0.5), sng_format)
                sWork = CType(IIf(iPR_deviation = -99999, "----", Format(iPR_deviation, "###0.0")), String)
                gr.DrawString(sWork, fntSmallPrint2, IIf(nAnalyzeMode = 0, System.Drawing.Brushes.DarkBlue, System.Drawing.Brushes.DarkRed), Margin_Left + iW + Fix((iGraphW - iW) * 0.7), Margin_Top + Fix(iH * 0.575), sng_format)
            End If

            ' Draws the left plot, with diastolic on X and systolic on Y, and counts the matching
            ' records for the "n =" label. The count includes records whose dots are later skipped
            ' by the lower-bound check.
            For i = 0 To _MeasureResult.Length - 1
                If _MeasureResult(i).bExclude = False Then
                    ' Linear map from data to pixels. DIA 80 on an X range of 40 to 120 with iW =
                    ' 300 and Margin_Left = 50 gives 50 + 150 = 200. SYS 130 on a Y range of 60 to
                    ' 200 with iH = 300 and a bottom row of 340 gives 340 - 150 = 190.
                    iDIA_ave = iMargin_Left + Fix(iW * (_MeasureResult(i).iDIA - _GraphDrawInfo.X1_Low) / (_GraphDrawInfo.X1_Max - _GraphDrawInfo.X1_Low))
                    iSYS_ave = iMargin_Top - Fix(iH * (_MeasureResult(i).iSYS - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
                    If (dtStart <= _MeasureResult(i).dtMeasDate And _MeasureResult(i).dtMeasDate < dtEnd) Then
                        nCnt = nCnt + 1 'Select the data only
                    End If
                    'Correctness Check
                    If _GraphDrawInfo.X1_Low <= _MeasureResult(i).iDIA Then
                        ' Only records inside the time window get a dot. The dot is a 4-pixel
                        ' filled circle placed relative to the mapped point.
                        If (dtStart <= _MeasureResult(i).dtMeasDate And _MeasureResult(i).dtMeasDate < dtEnd) Then
                            'データの存在するものが対象
                            'Call filled ellipse in an object.
                            gr.FillEllipse(IIf(nAnalyzeMode = 0, System.Drawing.Brushes.Blue, System.Drawing.Brushes.Red), CInt(iDIA_ave - 3), CInt(iSYS_ave - 3), 4, 4)
                        End If
                    End If
                End If
            Next

            ' Calc_Approximation itself needs at least three points and some spread in X. If it
            ' returns False, no line is drawn and the label shows whatever A, B and R already
            ' hold.
            If nCnt > 1 AndAlso Calc_Approximation(A, B, R, 0, dtStart, dtEnd) Then

                'X = X1から 近似曲線
                X1 = _GraphDrawInfo.X1_Low
                ' Starts the line at the X-axis minimum and maximum and maps y = A * x + B onto
                ' the plot's pixel rows.
                Y1 = iMargin_Top - Fix((iH * ((A * X1 + B) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))
                X2 = _GraphDrawInfo.X1_Max
                Y2 = iMargin_Top - Fix((iH * ((A * X2 + B) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))
                ' If an end of the line falls below or above the Y range, that end is moved along
                ' the line to where y equals the limit, x = (limit - B) / A. With A = 1, B = 40
                ' and Y1_Low = 100, the start moves to x = 60.
                If A * X1 + B < _GraphDrawInfo.Y1_Low Then
                    'Ｙ軸下限未満なので,Ymin の時の X にする
                    X1 = CSng((_GraphDrawInfo.Y1_Low - B) / A)
                    Y1 = iMargin_Top - Fix((iH * ((A * X1 + B) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))
                ElseIf A * X1 + B > _GraphDrawInfo.Y1_Max Then
                    'Ｙ軸上限を越えるので,Ymax の時の X にする
                    X1 = CSng((_GraphDrawInfo.Y1_Max - B) / A)
                    Y1 = iMargin_Top - Fix((iH * ((A * X1 + B) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))
                End If
                ' Same clipping for the right end, checking the upper limit first, since a rising
                ' line usually leaves through the top.
                If A * X2 + B > _GraphDrawInfo.Y1_Max Then
                    'Ｙ軸上限を越えるので,Ymax の時の X にする
                    X2 = CSng((_GraphDrawInfo.Y1_Max - B) / A)
                    Y2 = iMargin_Top - Fix((iH * ((A * X2 + B) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))
                ElseIf A * X2 + B < _GraphDrawInfo.Y1_Low Then
                    'Ｙ軸下限未満なので,Ymin の時の X にする
                    X2 = CSng((_GraphDrawInfo.Y1_Low - B) / A)
                    Y2 = iMargin_Top - Fix((iH * ((A * X2 + B) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))
                End If

                If nAnalyzeMode = 0 Then
                    ' The clipped data X values are mapped to pixels the same way the dots are.
                    ' Only the pen colour depends on nAnalyzeMode.
                    gr.DrawLine(System.Drawing.Pens.Blue, iW * ((X1 - _GraphDrawInfo.X1_Low) / (_GraphDrawInfo.X1_Max - _GraphDrawInfo.X1_Low)) + iMargin_Left, Y1, iW * ((X2 - _GraphDrawInfo.X1_Low) / (_GraphDrawInfo.X1_Max - _GraphDrawInfo.X1_Low)) + iMargin_Left, Y2)
                Else
                    gr.DrawLine(System.Drawing.Pens.Red, iW * ((X1 - _GraphDrawInfo.X1_Low) / (_GraphDrawInfo.X1_Max - _GraphDrawInfo.X1_Low)) + iMargin_Left, Y1, iW * ((X2 - _GraphDrawInfo.X1_Low) / (_GraphDrawInfo.X1_Max - _GraphDrawInfo.X1_Low)) + iMargin_Left, Y2)
                End If
            End If

            sng_format.Alignment = StringAlignment.Center
            ' The equation label is centred under the left plot, 38 pixels below its bottom edge.
            iDIA_ave = Fix(Margin_Left + iW / 2)
            iSYS_ave = Fix(Margin_Top + iH + 23 + 15)
            ' Prints the fit as "SYS = A * DIA ± |B|". The sign is chosen separately so a negative
            ' intercept reads "- 12.0" rather than "+ -12.0".
            sWork = "SYS = " & Format(A, "##0.0") & " * DIA " & IIf(B >= 0, "+ ", "- ") & Format(Math.Abs(B), "##0.0") & "  CORRELATION : r = " & Format(R, "##0.00")
            gr.DrawString(sWork, fntSmallPrint2, IIf(nAnalyzeMode = 1, System.Drawing.Brushes.DarkRed, System.Drawing.Brushes.DarkBlue), iDIA_ave, iSYS_ave, sng_format)
            sWork = "n = " & nCnt.ToString
            ' The count is drawn inside the top-left corner of the plot.
            gr.DrawString(sWork, fntSmallPrint2, IIf(nAnalyzeMode = 0, System.Drawing.Brushes.Blue, System.Drawing.Brushes.Red), Margin_Left + 10, Margin_Top + 5)

            ' The count is reset so the right plot reports its own matches. The same filter means
            ' it normally equals the left count.
            nCnt = 0
            For i = 0 To _MeasureResult.Length - 1
                If _MeasureResult(i).bExclude = False Then
                    ' Right plot: pulse on X, mapped with the X2 range and shifted right by one
                    ' half-width (iGraphW). It shares the systolic Y scale with the left plot.
                    iDIA_ave = iMargin_Left + iGraphW + Fix(iW * (_MeasureResult(i).iPR - _GraphDrawInfo.X2_Low) / (_GraphDrawInfo.X2_Max - _GraphDrawInfo.X2_Low))
                    iSYS_ave = iMargin_Top - Fix(iH * (_MeasureResult(i).iSYS - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
                    If (dtStart <= _MeasureResult(i).dtMeasDate And _MeasureResult(i).dtMeasDate < dtEnd) Then
                        nCnt = nCnt + 1 'Select the data only
                    End If

                    'Correctness Check
                    If _GraphDrawInfo.X2_Low <= _MeasureResult(i).iPR Then
                        ' Same window filter as the left plot, but with the lower-bound check done
                        ' against the pulse axis.
                        If (dtStart <= _MeasureResult(i).dtMeasDate And _MeasureResult(i).dtMeasDate < dtEnd) Then
                            'Call filled ellipse in an object.
                            gr.FillEllipse(IIf(nAnalyzeMode = 0, System.Drawing.Brushes.Blue, System.Drawing.Brushes.Red), CInt(iDIA_ave - 3), CInt(iSYS_ave - 3), 4, 4)
                        End If
                    End If
                End If
            Next

            A = 0
            B = 0
            R = 0
            ' A, B and R are cleared before the second fit, so a failed pulse fit prints zeros.
            If nCnt > 1 AndAlso Calc_Approximation(A, B, R, 1, dtStart, dtEnd) Then

                'X = X1から 近似曲線
                X1 = _GraphDrawInfo.X2_Low
                ' Same clipping logic as the left plot, using the pulse axis range for the start
                ' and end X values.
                Y1 = iMargin_Top - Fix((iH * ((A * X1 + B) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))
                X2 = _GraphDrawInfo.X2_Max
                Y2 = iMargin_Top - Fix((iH * ((A * X2 + B) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))
                If A * X1 + B < _GraphDrawInfo.Y1_Low Then
                    'Ｙ軸下限未満なので,Ymin の時の X にする
                    X1 = CSng((_GraphDrawInfo.Y1_Low - B) / A)
                    Y1 = iMargin_Top - Fix((iH * ((A * X1 + B) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))
                ElseIf A * X1 + B > _GraphDrawInfo.Y1_Max Then
                    'Ｙ軸上限を越えるので,Ymax の時の X にする
                    X1 = CSng((_GraphDrawInfo.Y1_Max - B) / A)
                    Y1 = iMargin_Top - Fix((iH * ((A * X1 + B) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))
                End If
                If A * X2 + B > _GraphDrawInfo.Y1_Max Then
                    'Ｙ軸上限を越えるので,Ymax の時の X にする
                    X2 = CSng((_GraphDrawInfo.Y1_Max - B) / A)
                    Y2 = iMargin_Top - Fix((iH * ((A * X2 + B) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))
                ElseIf A * X2 + B < _GraphDrawInfo.Y1_Low Then
                    'Ｙ軸下限未満なので,Ymin の時の X にする
                    X2 = CSng((_GraphDrawInfo.Y1_Low - B) / A)
                    Y2 = iMargin_Top - Fix((iH * ((A * X2 + B) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))
                End If

                If nAnalyzeMode = 0 Then
                    ' The extra + iGraphW places the line in the right half so it lines up with
                    ' the pulse dots.
                    gr.DrawLine(System.Drawing.Pens.Blue, iW * ((X1 - _GraphDrawInfo.X2_Low) / (_GraphDrawInfo.X2_Max - _GraphDrawInfo.X2_Low)) + iMargin_Left + iGraphW, Y1, iW * ((X2 - _GraphDrawInfo.X2_Low) / (_GraphDrawInfo.X2_Max - _GraphDrawInfo.X2_Low)) + iMargin_Left + iGraphW, Y2)
                Else
                    gr.DrawLine(System.Drawing.Pens.Red, iW * ((X1 - _GraphDrawInfo.X2_Low) / (_GraphDrawInfo.X2_Max - _GraphDrawInfo.X2_Low)) + iMargin_Left + iGraphW, Y1, iW * ((X2 - _GraphDrawInfo.X2_Low) / (_GraphDrawInfo.X2_Max - _GraphDrawInfo.X2_Low)) + iMargin_Left + iGraphW, Y2)
                End If
            End If

            sng_format.Alignment = StringAlignment.Center
            ' The pulse equation label is centred under the right plot at the same height as the
            ' diastolic label.
            iDIA_ave = Fix(Margin_Left + iGraphW + iW / 2)
            iSYS_ave = Fix(Margin_Top + iH + 23 + 15)
            sWork = "SYS = " & Format(A, "##0.0") & " * PULSE " & IIf(B >= 0, "+ ", "- ") & Format(Math.Abs(B), "##0.0") & "  CORRELATION : r = " & Format(R, "##0.00")
            gr.DrawString(sWork, fntSmallPrint2, IIf(nAnalyzeMode <> 0, System.Drawing.Brushes.DarkRed, System.Drawing.Brushes.DarkBlue), iDIA_ave, iSYS_ave, sng_format)
            sWork = "n = " & nCnt.ToString
            gr.DrawString(sWork, fntSmallPrint2, IIf(nAnalyzeMode <> 0, System.Drawing.Brushes.Red, System.Drawing.Brushes.Blue), Margin_Left + iGraphW + 10, Margin_Top + 5)
        Catch ex As Exception
            ' Any failure, such as a bad date string, is reported in a modal box titled from the
            ' "C4" resource. Whatever was already drawn stays on the surface.
            VB.MsgBox("clsGraphManager:DataGraph_Correlation:" & ex.Message, MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, rm.GetString("C4"))
        Finally
            ' Runs on success and on error, so GDI objects are never left undisposed by this
            ' method.
            sng_format.Dispose()
            fntSmallPrint.Dispose()
            fntSmallPrint2.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Ordinary least-squares fit of SYS on DIA (iMode 0) or on pulse (any other iMode), over
    ''' non-excluded records in [dtSta, dtEnd). On success, it returns True with slope A, intercept
    ''' B and Pearson r. When a record check fails, the ByRef values are left as the caller set
    ''' them.
    ''' </summary>
    Private Function Calc_Approximation(ByRef A As Double, ByRef B As Double, ByRef R As Double, ByVal iMode As Integer, ByVal dtSta As Date, ByVal dtEnd As Date) As Boolean
        Try
            Dim X_Ave As Double
            Dim Y_Ave As Double
            Dim Sxx As Double
            Dim Syy As Double
            Dim Sxy As Double
            Dim Denominator As Double
            Dim DenominatorY As Double
            Dim Numerator As Double
            Dim cnt As Double
            Dim L1 As Double
            Dim L2 As Double
            Dim L3 As Double
            Dim L4 As Double
            Dim L5 As Double
            Dim i As Integer
            Dim Sxx_sqr As Double
            Dim Syy_sqr As String
            ' L1 to L5 accumulate Σx, Σx², Σy, Σy² and Σxy over the matching records.
            If iMode = 0 Then
                'SYS/DIA
                For i = 0 To _MeasureResult.Length - 1
                    If _MeasureResult(i).bExclude = False Then
                        If ((dtSta <= _MeasureResult(i).dtMeasDate) And (_MeasureResult(i).dtMeasDate < dtEnd)) Then
                            L1 = L1 + _MeasureResult(i).iDIA
                            L2 = L2 + _MeasureResult(i).iDIA ^ 2
                            L3 = L3 + _MeasureResult(i).iSYS
                            L4 = L4 + _MeasureResult(i).iSYS ^ 2
                            L5 = L5 + (_MeasureResult(i).iDIA * _MeasureResult(i).iSYS)
                            cnt = cnt + 1
                        End If
                    End If
                Next
                'データ数より,サンプル不足?
                If cnt < 3 Then
                    ' Fewer than three points is treated as too few for a meaningful line.
                    Calc_Approximation = False
                    Exit Function
                End If
                ' Slope = (nΣxy - ΣxΣy) / (nΣx² - (Σx)²). For points (80,120), (90,130) and
                ' (100,140): n = 3, Σx = 270, Σx² = 24500, Σy = 390 and Σxy = 35300. This gives
                ' 600 / 600 = 1, and then B = (390 - 270) / 3 = 40.
                Numerator = cnt * L5 - L1 * L3
                Denominator = cnt * L2 - L1 * L1

                DenominatorY = cnt * L4 - L3 * L3

                ' A zero denominator means every point has the same X. No line can be fitted, so
                ' the function returns False before dividing.
                If Denominator = 0 Then
                    Calc_Approximation = False
                    Exit Function
                End If

                '回帰係数A
                A = Numerator / Denominator

                '定数項B
                B = (L3 - A * L1) / cnt

                'DIA/SYSの平均
                X_Ave = L1 / cnt
                Y_Ave = L3 / cnt

                ' A second pass works with deviations from the means to get the spreads and the
                ' covariance used for r.
                For i = 0 To _MeasureResult.Length - 1
                    If _MeasureResult(i).bExclude = False Then
                        If ((dtSta <= _MeasureResult(i).dtMeasDate) And (_MeasureResult(i).dtMeasDate < dtEnd)) Then
                            Sxx = Sxx + (_MeasureResult(i).iDIA - X_Ave) ^ 2
                            Syy = Syy + (_MeasureResult(i).iSYS - Y_Ave) ^ 2
                            Sxy = Sxy + ((_MeasureResult(i).iDIA - X_Ave) * (_MeasureResult(i).iSYS - Y_Ave))
                        End If
                    End If
                Next

                ' Dividing all three sums by cnt cancels in r = Sxy / (sqrt(Sxx) * sqrt(Syy)), so
                ' the result is the ordinary Pearson coefficient. For the three points above, each
                ' sum is 200 / 3 and r = 1.
                Sxx = Sxx / cnt
                Syy = Syy / cnt
                Sxy = Sxy / cnt

            Else
                'SYS/PR
                For i = 0 To _MeasureResult.Length - 1
                    If _MeasureResult(i).bExclude = False Then
                        If ((dtSta <= _MeasureResult(i).dtMeasDate) And (_MeasureResult(i).dtMeasDate < dtEnd)) Then
                            L1 = L1 + _MeasureResult(i).iPR
                            L2 = L2 + _MeasureResult(i).iPR ^ 2
                            L3 = L3 + _MeasureResult(i).iSYS
                            L4 = L4 + _MeasureResult(i).iSYS ^ 2
                            L5 = L5 + (_MeasureResult(i).iPR * _MeasureResult(i).iSYS)
                            cnt = cnt + 1
                        End If
                    End If
                Next

                'データ数より,サンプル不足?
                If cnt < 3 Then
                    Calc_Approximation = False
                    Exit Function
                End If

                Numerator = cnt * L5 - L1 * L3
                Denominator = cnt * L2 - L1 * L1
                ' In this branch the same-X check comes before DenominatorY is computed. The order
                ' does not change the result.
                If Denominator = 0 Then
                    Calc_Approximation = False
                    Exit Function
                End If
                DenominatorY = cnt * L4 - L3 * L3

                '回帰係数A
                A = Numerator / Denominator

                '定数項B
                B = (L3 - A * L1) / cnt

                'PR/SYSの平均
                X_Ave = L1 / cnt
                Y_Ave = L3 / cnt

                For i = 0 To _MeasureResult.Length - 1
                    If _MeasureResult(i).bExclude = False Then
                        If ((dtSta <= _MeasureResult(i).dtMeasDate) And (_MeasureResult(i).dtMeasDate < dtEnd)) Then
                            Sxx = Sxx + (_MeasureResult(i).iPR - X_Ave) ^ 2
                            Syy = Syy + (_MeasureResult(i).iSYS - Y_Ave) ^ 2
                            Sxy = Sxy + ((_MeasureResult(i).iPR - X_Ave) * (_MeasureResult(i).iSYS - Y_Ave))
                        End If
                    End If
                Next

                Sxx = Sxx / cnt
                Syy = Syy / cnt
                Sxy = Sxy / cnt

            End If

            ' The correlation uses the square roots of both spreads. Their product is the
            ' denominator for r, which is stored just after.
            Sxx_sqr = System.Math.Sqrt(Sxx)
            Syy_sqr = CType(System.Math.Sqrt(Syy), String)

            '相関係数R
            R = Sxy / (Sxx_sqr * CType(Syy_sqr, Double))
            Calc_Approximation = True

        Catch ex As Exception
            ' On an exception, A and B are zeroed and False is returned, so the caller draws no
            ' line.
            VB.MsgBox("clsGraphManager:Calc_Approximation:" & ex.Message, MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, rm.GetString("C4"))
            A = 0
            B = 0
            Calc_Approximation = False
        End Try
    End Function
End Class
