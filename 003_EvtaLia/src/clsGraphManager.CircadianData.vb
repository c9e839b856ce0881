' Fits a 24-hour cosine curve by least squares to the iSYS, iDIA and iPR values of _MeasureResult
' and draws the result onto gr. The raw values and fitted curves go on a time chart in the left
' half of the image, coefficient ellipses go on a polar plot in the right half, and a table of
' results sits below. Everything happens in one Sub that makes several passes over the same
' filtered records: one to draw them, one for means, one for centered sums, and one for residuals.
' Each pass needs the results of the pass before it. Early exits for no records, a singular fit or
' fewer than five records leave only part of the drawing done.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Text
Partial Public Class clsGraphManager
    Private Sub DataGraph_Circadian(ByVal iX As Integer, ByVal iY As Integer, Optional ByVal sStartA As String = "", Optional ByVal nPeriodA As Integer = 0)

        ' Most quantities come in three parallel copies with the suffix SY, DI or PR, one for each
        ' of iSYS, iDIA and iPR, and each copy is computed the same way, so a change to one copy
        ' normally has to be repeated in the other two.
        Dim dAlpha As Double
        Dim dTwoPhi As Double
        Dim dB0 As Double
        Dim PhaseLoDI As Double
        Dim PhaseUpDI As Double
        Dim AmpDI As Double
        Dim AmpPR As Double
        Dim AmpSY As Double
        Dim PhaseLoPR As Double
        Dim PhaseUpPR As Double
        Dim PhaseLoSY As Double
        Dim PhaseUpSY As Double
        Dim MeanCos As Double
        Dim MeanDI As Double
        Dim MeanPR As Double
        Dim MeanSY As Double
        Dim CovCosDI As Double
        Dim CovCosPR As Double
        Dim CovCosSY As Double
        Dim CovSinDI As Double
        Dim CovSinPR As Double
        Dim CovSinSY As Double
        Dim MeanSin As Double
        Dim CovCS As Double
        Dim VarCos As Double
        Dim VarDI As Double
        Dim VarPR As Double
        Dim VarSY As Double
        Dim VarSin As Double
        Dim StdA As Double
        Dim dP1cDI As Double
        Dim dDet As Double
        Dim dP1cPR As Double
        Dim dP1cSY As Double
        Dim nCount3 As Double
        Dim StdTD As Double
        Dim StdTP As Double
        Dim StdTS As Double
        Dim dTheta As Double
        Dim dCosG As Double
        Dim SumCos2 As Double
        Dim SumCosSin As Double
        Dim dFitDI As Double
        Dim SSTotDI As Double
        Dim SSTotPR As Double
        Dim SSRegDI As Double
        Dim SSRegPR As Double
        Dim SSRegSY As Double
        Dim SSTotSY As Double
        Dim dA0DI As Double
        Dim dA0PR As Double
        Dim dA0SY As Double
        Dim dArc As Double
        Dim dEllDI As Double
        Dim dEllPR As Double
        Dim dEllSY As Double
        Dim StdF As Double
        Dim dP0DI As Double
        Dim dP0PR As Double
        Dim dP0SY As Double
        Dim F3 As Double
        Dim dPhaseDI As Double
        Dim dPhasePR As Double
        Dim dPhaseSY As Double
        Dim dR2DI As Double
        Dim dR2PR As Double
        Dim dR2SY As Double
        Dim dFitPR As Double
        Dim dP1sDI As Double
        Dim AmpLoDI As Double
        Dim AmpUpDI As Double
        Dim dP1sPR As Double
        Dim AmpLoPR As Double
        Dim AmpUpPR As Double
        Dim dP1sSY As Double
        Dim AmpLoSY As Double
        Dim AmpUpSY As Double
        Dim dFitSY As Double
        Dim DTM As Double
        Dim PTM As Double
        Dim STM As Double
        Dim dSinG As Double
        Dim SumSin2 As Double
        Dim dPhi As Double
        Dim dtEnd As Date
        Dim dAng As Double
        Dim dAngMax As Double
        Dim dAngMin As Double
        Dim dT As Date
        Dim StdTn3 As Double
        Dim dEx As Double
        Dim dRx As Double
        Dim dR As Double
        Dim dMaxVal As Double
        Dim dMinVal As Double
        Dim dPtX As Double
        Dim dEy As Double
        Dim dRy As Double
        Dim dPtY As Double
        ' The font, pen and string format are disposed in the Finally block, which also runs when
        ' an Exit Sub inside the Try leaves early.
        Dim fntGrid As New System.Drawing.Font("Microsoft Sans Serif", 9)
        Dim bufdTimeBase As Single
        Dim bufdTheta As Single
        Dim penSY As System.Drawing.Pen
        Dim i As Integer
        Dim nCount As Integer
        Dim iH As Integer
        Dim iW As Integer
        Dim x As Integer
        Dim y As Integer
        Dim y_ofs As Integer
        Dim sh As Integer
        Dim iW2 As Integer
        Dim x_ofs As Integer
        Dim y_base As Integer
        Dim Lng1 As Long
        Dim StrFmt As New System.Drawing.StringFormat

        penSY = New System.Drawing.Pen(System.Drawing.Color.Blue, 1)
        Dim objCultreInfo As System.Globalization.CultureInfo
        Dim strCultureName As String
        Dim dMinDI As Double
        Dim dMinPR As Double
        Dim dMinSY As Double
        Dim dPctDI As Double
        Dim bufDI As Single
        Dim nHourDI As Integer
        Dim nHourPR As Integer
        Dim nHourSY As Integer
        Dim bufSY As Single
        Dim sTemp As String
        Dim sTemp2 As String
        Dim dPctSY As Double
        Try

            ' The culture name is the language, plus "-" and the area when sArea is not empty; the
            ' CultureInfo is used only to parse sStartA.
            strCultureName = modMain.sLang & IIf(modMain.sArea <> "", "-" & modMain.sArea, "")
            objCultreInfo = New System.Globalization.CultureInfo(strCultureName, True)

            ' The time chart uses only the left half of the iX-wide image: iW and iH are its
            ' drawable size inside the margins, y_base is the pixel row for Y1_Low, and iW2 is
            ' kept to shift the polar plot into the right half later.
            iW2 = CInt(Fix(iX / 2))
            iW = CInt(Fix(iX / 2) - Margin_Left - Margin_Right)
            iH = iY - Margin_Top - Margin_Bottom
            x_ofs = Margin_Left
            y_base = Margin_Top + iH

            ' A period of 0 (the optional default) or over 24 hours is treated as 24, so 36
            ' becomes 24; dtEnd then closes the window nPeriodA hours after the start.
            If nPeriodA > 24 Or nPeriodA = 0 Then
                nPeriodA = 24
            End If
            ' With no start given, the first measurement's time is cut back to the whole hour, so
            ' 07:42:15 becomes 07:00:00. A given start must match ChgDateFormatNo's format plus "
            ' HH:mm:ss", or ParseExact throws and the Catch reports it.
            If sStartA = "" Then
                dT = _MeasureResult(0).dtMeasDate
                dT = DateAdd(DateInterval.Minute, 0 - dT.Minute, dT)
                dT = DateAdd(DateInterval.Second, 0 - dT.Second, dT)
            Else
                dT = System.DateTime.ParseExact(sStartA, modMain.ChgDateFormatNo(modMain.sLang, modMain.sArea) & " HH:mm:ss", objCultreInfo, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
            End If

            dtEnd = DateAdd(DateInterval.Hour, nPeriodA, dT)

            ' sh is the time-axis span in minutes (X1_Max hours times 60), so a record Lng1
            ' minutes after the start lands at x_ofs + Lng1*iW\sh; with X1_Max = 24, iW = 400 and
            ' Lng1 = 360, that is x_ofs + 100, and the integer division snaps it to a whole pixel.
            sh = CInt(_GraphDrawInfo.X1_Max * 60)
            For i = 0 To UBound(_MeasureResult)
                ' Every pass over _MeasureResult applies the same filter: not excluded, iError
                ' zero, at or after the start, and no later than dtEnd inclusive. The four copies
                ' must stay identical, or the counts, means and sums would describe different sets
                ' of records.
                If Not _MeasureResult(i).bExclude And _MeasureResult(i).iError = 0 Then
                    Lng1 = DateDiff(DateInterval.Minute, dT, _MeasureResult(i).dtMeasDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    If Lng1 >= 0 Then
                        If dT <= _MeasureResult(i).dtMeasDate And _MeasureResult(i).dtMeasDate <= dtEnd Then
                            x = CInt(x_ofs + Lng1 * iW \ sh)
                            ' Values scale linearly from Y1_Low at y_base to Y1_Max at Margin_Top;
                            ' iSYS and iDIA are clamped to that band so the vertical bar from iSYS
                            ' to iDIA never leaves the plot.
                            y = CInt(y_base - Fix(iH * (_MeasureResult(i).iSYS - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))
                            If y < Margin_Top Then
                                y = Margin_Top
                            ElseIf y > y_base Then
                                y = y_base
                            End If
                            y_ofs = CInt(y_base - Fix(iH * (_MeasureResult(i).iDIA - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))
                            If y_ofs < Margin_Top Then
                                y_ofs = Margin_Top
                            ElseIf y_ofs > y_base Then
                                y_ofs = y_base
                            End If
                            gr.DrawLine(penSY, x, y, x, y_ofs)
                            ' The iPR marker is not clamped; it is drawn only when iPR is not
                            ' below Y1_Low, as a 4-pixel gold dot with a blue rim.
                            y = CInt(y_base - Fix(iH * (_MeasureResult(i).iPR - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))
                            If _GraphDrawInfo.Y1_Low <= _MeasureResult(i).iPR Then
                                gr.FillEllipse(Brushes.Gold, x - 2, y - 2, 4, 4)
                                gr.DrawEllipse(penSY, x - 2, y - 2, 4, 4)
                            End If
                        End If
                    End If
                End If
            Next
            ' dAlpha is the angular speed of a 24-hour cycle, 2π/24 radians per hour, so a clock
            ' time of 06:00 maps to π/2.
            dAlpha = 2 * Math.PI / 24
            For i = 0 To UBound(_MeasureResult)
                If Not _MeasureResult(i).bExclude And _MeasureResult(i).iError = 0 Then
                    Lng1 = DateDiff(DateInterval.Minute, dT, _MeasureResult(i).dtMeasDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    If Lng1 >= 0 Then
                        If dT <= _MeasureResult(i).dtMeasDate And _MeasureResult(i).dtMeasDate <= dtEnd Then
                            ' The angle comes from the time of day (hour plus minute/60), not from
                            ' the time elapsed since the start, so records from different days at
                            ' the same clock time fall on the same point of the cycle; seconds are
                            ' ignored.
                            dTheta = _MeasureResult(i).dtMeasDate.Hour + _MeasureResult(i).dtMeasDate.Minute / 60
                            dCosG = Math.Cos(dAlpha * dTheta)
                            dSinG = Math.Sin(dAlpha * dTheta)
                            MeanCos = MeanCos + dCosG
                            MeanSin = MeanSin + dSinG
                            MeanSY = MeanSY + _MeasureResult(i).iSYS
                            MeanDI = MeanDI + _MeasureResult(i).iDIA
                            MeanPR = MeanPR + _MeasureResult(i).iPR
                            nCount = nCount + 1
                        End If
                    End If
                End If
            Next
            ' With no record in the window, only the scatter has been drawn; returning here also
            ' avoids the divisions by nCount below.
            If nCount < 1 Then Exit Sub
            MeanCos = MeanCos / nCount
            MeanSin = MeanSin / nCount
            MeanSY = MeanSY / nCount
            MeanDI = MeanDI / nCount
            MeanPR = MeanPR / nCount
            ' The means must be final before this second pass, since every term is centered on
            ' them; the sums are then divided by nCount (not nCount-1) to give population
            ' variances and covariances.
            For i = 0 To UBound(_MeasureResult)
                If Not _MeasureResult(i).bExclude And _MeasureResult(i).iError = 0 Then
                    Lng1 = DateDiff(DateInterval.Minute, dT, _MeasureResult(i).dtMeasDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    If Lng1 >= 0 Then
                        If dT <= _MeasureResult(i).dtMeasDate And _MeasureResult(i).dtMeasDate <= dtEnd Then
                            dTheta = _MeasureResult(i).dtMeasDate.Hour + _MeasureResult(i).dtMeasDate.Minute / 60
                            dCosG = Math.Cos(dAlpha * dTheta)
                            dSinG = Math.Sin(dAlpha * dTheta)
                            VarCos = VarCos + (dCosG - MeanCos) ^ 2
                            VarSin = VarSin + (dSinG - MeanSin) ^ 2
                            CovCS = CovCS + (dCosG - MeanCos) * (dSinG - MeanSin)
                            VarSY = VarSY + (_MeasureResult(i).iSYS - MeanSY) ^ 2
                            VarDI = VarDI + (_MeasureResult(i).iDIA - MeanDI) ^ 2
                            VarPR = VarPR + (_MeasureResult(i).iPR - MeanPR) ^ 2
                            CovCosSY = CovCosSY + (dCosG - MeanCos) * (_MeasureResult(i).iSYS - MeanSY)
                            CovCosDI = CovCosDI + (dCosG - MeanCos) * (_MeasureResult(i).iDIA - MeanDI)
                            CovCosPR = CovCosPR + (dCosG - MeanCos) * (_MeasureResult(i).iPR - MeanPR)
                            CovSinSY = CovSinSY + (dSinG - MeanSin) * (_MeasureResult(i).iSYS - MeanSY)
                            CovSinDI = CovSinDI + (dSinG - MeanSin) * (_MeasureResult(i).iDIA - MeanDI)
                            CovSinPR = CovSinPR + (dSinG - MeanSin) * (_MeasureResult(i).iPR - MeanPR)
                        End If
                    End If
                End If

            Next
            VarCos = VarCos / nCount
            VarSin = VarSin / nCount
            CovCS = CovCS / nCount
            VarSY = VarSY / nCount
            VarDI = VarDI / nCount
            VarPR = VarPR / nCount
            CovCosSY = CovCosSY / nCount
            CovCosDI = CovCosDI / nCount
            CovCosPR = CovCosPR / nCount
            CovSinSY = CovSinSY / nCount
            CovSinDI = CovSinDI / nCount
            CovSinPR = CovSinPR / nCount
            ' dDet is the determinant of the 2x2 covariance matrix of the cosine and sine
            ' regressors. It is zero when, for example, every record has the same clock time, and
            ' then the fit has no solution, so the routine stops after the scatter.
            dDet = VarCos * VarSin - CovCS ^ 2
            If dDet = 0 Then Exit Sub
            ' Cramer's rule on the normal equations gives the cosine coefficient dP1c and the sine
            ' coefficient dP1s of the model value = dP0 + dP1c*cos + dP1s*sin; dP0, the fitted
            ' mean level, follows from the means.
            dP1cSY = (VarSin * CovCosSY - CovCS * CovSinSY) / dDet
            dP1cDI = (VarSin * CovCosDI - CovCS * CovSinDI) / dDet
            dP1cPR = (VarSin * CovCosPR - CovCS * CovSinPR) / dDet
            dP1sSY = (VarCos * CovSinSY - CovCS * CovCosSY) / dDet
            dP1sDI = (VarCos * CovSinDI - CovCS * CovCosDI) / dDet
            dP1sPR = (VarCos * CovSinPR - CovCS * CovCosPR) / dDet
            dP0SY = MeanSY - dP1cSY * MeanCos - dP1sSY * MeanSin
            dP0DI = MeanDI - dP1cDI * MeanCos - dP1sDI * MeanSin
            dP0PR = MeanPR - dP1cPR * MeanCos - dP1sPR * MeanSin
            ' Rewriting dP1c*cos(at) + dP1s*sin(at) as Amp*cos(at + phase) gives Amp = sqrt(dP1c²
            ' + dP1s²) and phase = atan2(-dP1s, dP1c). The shift keeps phase in (-2π, 0], so
            ' -phase/dAlpha is the clock hour of the peak. For dP1c = 0 and dP1s = 5, Amp is 5 and
            ' phase is -π/2, a peak at 06:00.
            AmpSY = Math.Sqrt(dP1cSY ^ 2 + dP1sSY ^ 2)
            AmpDI = Math.Sqrt(dP1cDI ^ 2 + dP1sDI ^ 2)
            AmpPR = Math.Sqrt(dP1cPR ^ 2 + dP1sPR ^ 2)
            dPhaseSY = Math.Atan2(-dP1sSY, dP1cSY)
            If dPhaseSY > 0 Then dPhaseSY = dPhaseSY - 2 * Math.PI
            dPhaseDI = Math.Atan2(-dP1sDI, dP1cDI)
            If dPhaseDI > 0 Then dPhaseDI = dPhaseDI - 2 * Math.PI
            dPhasePR = Math.Atan2(-dP1sPR, dP1cPR)
            If dPhasePR > 0 Then dPhasePR = dPhasePR - 2 * Math.PI

            ' Draws each fitted curve as 2-pixel dots every 0.1 hour of clock time, on an axis
            ' shifted so that X1_Low sits at the left edge and the scale wraps at 24 hours. With
            ' X1_Low = 6, hour 3 gives -3, becomes 21, and lands 21/24 of the way across iW. The
            ' X1_Low hour itself wraps to the right edge, because zero also gets 24 added. Fitted
            ' values are not clamped to the plot band.
            For bufdTimeBase = 0 To 24 Step 0.1
                dFitSY = dP0SY + AmpSY * Math.Cos(dAlpha * bufdTimeBase + dPhaseSY)
                dFitDI = dP0DI + AmpDI * Math.Cos(dAlpha * bufdTimeBase + dPhaseDI)
                dFitPR = dP0PR + AmpPR * Math.Cos(dAlpha * bufdTimeBase + dPhasePR)

                bufdTheta = bufdTimeBase - _GraphDrawInfo.X1_Low
                If bufdTheta <= 0 Then bufdTheta = bufdTheta + 24
                x = CInt(x_ofs + Fix(iW * bufdTheta / 24))
                y = CInt(y_base - Fix(iH * (dFitSY - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))
                gr.FillEllipse(Brushes.Red, x - 1, y - 1, 2, 2)
                y = CInt(y_base - Fix(iH * (dFitDI - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))
                gr.FillEllipse(Brushes.Blue, x - 1, y - 1, 2, 2)
                y = CInt(y_base - Fix(iH * (dFitPR - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))
                gr.FillEllipse(Brushes.DarkOrange, x - 1, y - 1, 2, 2)
            Next
            ' This third pass needs the coefficients. It sums the explained and total squares
            ' around the mean, the raw (uncentered) sums of cos², sin² and cos*sin, and, in STM,
            ' DTM and PTM, the residual sums of squares.
            For i = 0 To UBound(_MeasureResult)
                If Not _MeasureResult(i).bExclude And _MeasureResult(i).iError = 0 Then
                    Lng1 = DateDiff(DateInterval.Minute, dT, _MeasureResult(i).dtMeasDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    If Lng1 >= 0 Then
                        If dT <= _MeasureResult(i).dtMeasDate And _MeasureResult(i).dtMeasDate <= dtEnd Then
                            dTheta = _MeasureResult(i).dtMeasDate.Hour + _MeasureResult(i).dtMeasDate.Minute / 60
                            dCosG = Math.Cos(dAlpha * dTheta)
                            dSinG = Math.Sin(dAlpha * dTheta)
                            SSRegSY = SSRegSY + (dP0SY + dP1cSY * dCosG + dP1sSY * dSinG - MeanSY) ^ 2
                            SSTotSY = SSTotSY + (_MeasureResult(i).iSYS - MeanSY) ^ 2
                            SSRegDI = SSRegDI + (dP0DI + dP1cDI * dCosG + dP1sDI * dSinG - MeanDI) ^ 2
                            SSTotDI = SSTotDI + (_MeasureResult(i).iDIA - MeanDI) ^ 2
                            SSRegPR = SSRegPR + (dP0PR + dP1cPR * dCosG + dP1sPR * dSinG - MeanPR) ^ 2
                            SSTotPR = SSTotPR + (_MeasureResult(i).iPR - MeanPR) ^ 2
                            SumCos2 = SumCos2 + dCosG ^ 2
                            SumSin2 = SumSin2 + dSinG ^ 2
                            SumCosSin = SumCosSin + dCosG * dSinG
                            STM = STM + (_MeasureResult(i).iSYS - dP0SY - dP1cSY * dCosG - dP1sSY * dSinG) ^ 2
                            DTM = DTM + (_MeasureResult(i).iDIA - dP0DI - dP1cDI * dCosG - dP1sDI * dSinG) ^ 2
                            PTM = PTM + (_MeasureResult(i).iPR - dP0PR - dP1cPR * dCosG - dP1sPR * dSinG) ^ 2
                        End If
                    End If
                End If
            Next
            ' R² is the explained over the total sum of squares; if every value of a series is
            ' equal, both are zero and the Double division yields NaN rather than throwing.
            dR2SY = SSRegSY / SSTotSY
            dR2DI = SSRegDI / SSTotDI
            dR2PR = SSRegPR / SSTotPR
            ' F3 = sqrt((Σcos²·Σsin² − (Σcos·sin)²) / (dDet·nCount³)), a scale factor built from
            ' the regressor sums and used only in the bracketed values beside each mean level.
            F3 = SumCos2 * SumSin2 - SumCosSin ^ 2
            F3 = F3 / (dDet * nCount ^ 3)
            F3 = Math.Sqrt(F3)
            ' Fewer than five records leave nCount-3 at 1 or below, so the routine stops with the
            ' scatter and curves drawn but no ellipses or table.
            nCount3 = nCount - 3
            If nCount3 <= 1 Then Exit Sub
            ' Residual standard deviation with nCount-3 degrees of freedom, one for each of the
            ' three fitted parameters; a residual sum of 400 over 8 records gives sqrt(400/5) ≈
            ' 8.94.
            STM = Math.Sqrt(STM / nCount3)
            DTM = Math.Sqrt(DTM / nCount3)
            PTM = Math.Sqrt(PTM / nCount3)
            ' StdT values are the residual deviation times F3 times the factor dTN3 returns for
            ' this count, and they appear in brackets after each mean level. The dEll values are
            ' the squared residual deviation times dFN3's factor times 2/nCount, and they set the
            ' size of each ellipse.
            StdTn3 = dTN3(nCount)
            StdTS = StdTn3 * STM * F3
            StdTD = StdTn3 * DTM * F3
            StdTP = StdTn3 * PTM * F3
            StdF = dFN3(nCount)
            dEllSY = STM ^ 2 * StdF * 2 / nCount
            dEllDI = DTM ^ 2 * StdF * 2 / nCount
            dEllPR = PTM ^ 2 * StdF * 2 / nCount
            ' Finds the rotation of the principal axes of the cos/sin covariance matrix from
            ' tan(2φ) = 2·CovCS/(VarCos−VarSin), moved into [0, π) so that dPhi lies in [0, π/2).
            ' When the variances are equal and CovCS is not zero, the Double division is infinite
            ' and Atan gives ±π/2. dB0 and StdA are the variances along the rotated axis and along
            ' its perpendicular.
            dTwoPhi = Math.Atan(2 * CovCS / (VarCos - VarSin))
            If dTwoPhi < 0 Then dTwoPhi = dTwoPhi + Math.PI
            dPhi = dTwoPhi / 2
            dB0 = VarCos * Math.Cos(dPhi) ^ 2 + VarSin * Math.Sin(dPhi) ^ 2 + CovCS * Math.Sin(2 * dPhi)
            StdA = VarCos * Math.Sin(dPhi) ^ 2 + VarSin * Math.Cos(dPhi) ^ 2 - CovCS * Math.Sin(2 * dPhi)
            ' The polar plot is square: its radius bufSY is half the smaller of the reduced width
            ' and the height, and bufDI maps one coefficient unit to radius/60 pixels, so a
            ' coefficient of 60 reaches the edge. With iW = 370 and iH = 300, bufSY = 150 and
            ' bufDI = 2.5. Adding iW2 places the center in the right half.
            iW = iW - 30
            If iW < iH Then 'horizon
                bufSY = iW
            Else ' vertical
                bufSY = iH
            End If
            bufSY = bufSY / 2
            bufDI = bufSY / 60
            x_ofs = CInt(Margin_Left + bufSY + iW2)
            y_base = CInt(Margin_Top + bufSY)
            ' dA0 is the quadratic form of the coefficient vector with the cos/sin covariance
            ' matrix. The ellipse traced below is every point (dP1c, dP1s) + d whose d gives that
            ' same form equal to dEll, so dA0 <= dEll means the origin (zero amplitude) lies
            ' inside or on the ellipse.
            dA0SY = VarCos * dP1cSY ^ 2 + 2 * CovCS * dP1cSY * dP1sSY + VarSin * dP1sSY ^ 2

            ' With the origin inside, no amplitude or phase limits are reported: all four are
            ' zeroed, which later prints "---/---", and the ellipse is only drawn as 720 red dots
            ' at steps of π/360.
            If dA0SY <= dEllSY Then
                AmpUpSY = 0
                AmpLoSY = 0
                PhaseUpSY = 0
                PhaseLoSY = 0
                dArc = 0
                Do Until dArc >= 2 * Math.PI
                    dEx = Math.Sqrt(dEllSY / dB0) * Math.Cos(dArc)
                    dEy = Math.Sqrt(dEllSY / StdA) * Math.Sin(dArc)
                    dRx = dEx * Math.Cos(dPhi) - dEy * Math.Sin(dPhi)
                    dRy = dEx * Math.Sin(dPhi) + dEy * Math.Cos(dPhi)
                    dPtX = dRx + dP1cSY
                    dPtY = dRy + dP1sSY
                    x = CInt(Fix(dPtX * bufDI) + x_ofs)
                    y = CInt(-Fix(dPtY * bufDI) + y_base)
                    dArc = dArc + Math.PI / 360
                    gr.FillEllipse(Brushes.Red, x - 1, y - 1, 2, 2)
                Loop
            Else
                ' Otherwise the same ellipse is traced while tracking the largest and smallest
                ' squared distances from the origin and the widest angles either side of the
                ' coefficient vector's direction, starting from that direction itself.
                dMinVal = dP1cSY ^ 2 + dP1sSY ^ 2
                dMaxVal = dMinVal
                dAngMin = Math.Atan2(dP1sSY, dP1cSY)
                If dAngMin < 0 Then dAngMin = dAngMin + 2 * Math.PI
                dAngMax = Math.Atan2(dP1sSY, dP1cSY)
                If dAngMax < 0 Then dAngMax = dAngMax + 2 * Math.PI
                dArc = 0
                Do Until dArc >= 2 * Math.PI
                    dEx = Math.Sqrt(dEllSY / dB0) * Math.Cos(dArc)
                    dEy = Math.Sqrt(dEllSY / StdA) * Math.Sin(dArc)
                    dRx = dEx * Math.Cos(dPhi) - dEy * Math.Sin(dPhi)
                    dRy = dEx * Math.Sin(dPhi) + dEy * Math.Cos(dPhi)
                    dPtX = dRx + dP1cSY
                    dPtY = dRy + dP1sSY
                    x = CInt(Fix(dPtX * bufDI) + x_ofs)
                    y = CInt(-Fix(dPtY * bufDI) + y_base)
                    dArc = dArc + Math.PI / 360
                    gr.FillEllipse(Brushes.Red, x - 1, y - 1, 2, 2)
                    dR = dPtX ^ 2 + dPtY ^ 2
                    If dR > dMaxVal Then dMaxVal = dR
                    If dR < dMinVal Then dMinVal = dR
                    dAng = Math.Atan2(dPtY, dPtX)
                    If dAng < 0 Then dAng = dAng + 2 * Math.PI
                    ' Each angle is unwrapped to within π of the current dAngMax before it is
                    ' compared, so an ellipse straddling the positive x axis, from 350° to 10°
                    ' say, gives a continuous range rather than a jump of 2π.
                    If dAng > dAngMax + Math.PI Then dAng = dAng - 2 * Math.PI
                    If dAng < dAngMax - Math.PI Then dAng = dAng + 2 * Math.PI
                    If dAng > dAngMax Then dAngMax = dAng
                    If dAng < dAngMin Then dAngMin = dAng
                Loop
                ' The amplitude limits are how far the farthest and nearest ellipse points lie
                ' beyond and short of Amp. The phase limits convert the angular spread to minutes
                ' at 229.18 ≈ 1440/(2π) minutes per radian, so 0.1 radian is about 23 minutes.
                AmpUpSY = Math.Sqrt(dMaxVal) - Math.Sqrt(dP1cSY ^ 2 + dP1sSY ^ 2)
                AmpLoSY = Math.Sqrt(dP1cSY ^ 2 + dP1sSY ^ 2) - Math.Sqrt(dMinVal)
                dAng = Math.Atan2(dP1sSY, dP1cSY)
                If dAng > dAngMax + Math.PI Then dAng = dAng - 2 * Math.PI
                If dAng < dAngMax - Math.PI Then dAng = dAng + 2 * Math.PI
                PhaseUpSY = (dAngMax - dAng) * 229.18
                PhaseLoSY = (dAng - dAngMin) * 229.18
            End If

            ' The iDIA ellipse repeats the iSYS steps exactly, with the DI coefficients and
            ' threshold and blue dots.
            dA0DI = VarCos * dP1cDI ^ 2 + 2 * CovCS * dP1cDI * dP1sDI + VarSin * dP1sDI ^ 2

            If dA0DI <= dEllDI Then
                AmpUpDI = 0
                AmpLoDI = 0
                PhaseUpDI = 0
                PhaseLoDI = 0
                dArc = 0
                Do Until dArc >= 2 * Math.PI
                    dEx = Math.Sqrt(dEllDI / dB0) * Math.Cos(dArc)
                    dEy = Math.Sqrt(dEllDI / StdA) * Math.Sin(dArc)
                    dRx = dEx * Math.Cos(dPhi) - dEy * Math.Sin(dPhi)
                    dRy = dEx * Math.Sin(dPhi) + dEy * Math.Cos(dPhi)
                    dPtX = dRx + dP1cDI
                    dPtY = dRy + dP1sDI
                    x = CInt(Fix(dPtX * bufDI) + x_ofs)
                    y = CInt(-Fix(dPtY * bufDI) + y_base)
                    dArc = dArc + Math.PI / 360
                    gr.FillEllipse(Brushes.Blue, x - 1, y - 1, 2, 2)
                Loop
            Else
                dMinVal = dP1cDI ^ 2 + dP1sDI ^ 2
                dMaxVal = dMinVal
                dAngMin = Math.Atan2(dP1sDI, dP1cDI)
                If dAngMin < 0 Then dAngMin = dAngMin + 2 * Math.PI
                dAngMax = Math.Atan2(dP1sDI, dP1cDI)
                If dAngMax < 0 Then dAngMax = dAngMax + 2 * Math.PI
                dArc = 0
                Do Until dArc >= 2 * Math.PI
                    dEx = Math.Sqrt(dEllDI / dB0) * Math.Cos(dArc)
                    dEy = Math.Sqrt(dEllDI / StdA) * Math.Sin(dArc)
                    dRx = dEx * Math.Cos(dPhi) - dEy * Math.Sin(dPhi)
                    dRy = dEx * Math.Sin(dPhi) + dEy * Math.Cos(dPhi)
                    dPtX = dRx + dP1cDI
                    dPtY = dRy + dP1sDI
                    x = CInt(Fix(dPtX * bufDI) + x_ofs)
                    y = CInt(-Fix(dPtY * bufDI) + y_base)
                    dArc = dArc + Math.PI / 360
                    gr.FillEllipse(Brushes.Blue, x - 1, y - 1, 2, 2)
                    dR = dPtX ^ 2 + dPtY ^ 2
                    If dR > dMaxVal Then dMaxVal = dR
                    If dR < dMinVal Then dMinVal = dR
                    dAng = Math.Atan2(dPtY, dPtX)
                    If dAng < 0 Then dAng = dAng + 2 * Math.PI
                    If dAng > dAngMax + Math.PI Then dAng = dAng - 2 * Math.PI
                    If dAng < dAngMax - Math.PI Then dAng = dAng + 2 * Math.PI
                    If dAng > dAngMax Then dAngMax = dAng
                    If dAng < dAngMin Then dAngMin = dAng
                Loop
                AmpUpDI = Math.Sqrt(dMaxVal) - Math.Sqrt(dP1cDI ^ 2 + dP1sDI ^ 2)
                AmpLoDI = Math.Sqrt(dP1cDI ^ 2 + dP1sDI ^ 2) - Math.Sqrt(dMinVal)
                dAng = Math.Atan2(dP1sDI, dP1cDI)
                If dAng > dAngMax + Math.PI Then dAng = dAng - 2 * Math.PI
                If dAng < dAngMax - Math.PI Then dAng = dAng + 2 * Math.PI
                PhaseUpDI = (dAngMax - dAng) * 229.18
                PhaseLoDI = (dAng - dAngMin) * 229.18
            End If

            ' The same steps again for iPR, in dark orange.
            dA0PR = VarCos * dP1cPR ^ 2 + 2 * CovCS * dP1cPR * dP1sPR + VarSin * dP1sPR ^ 2

            If dA0PR <= dEllPR Then
                AmpUpPR = 0
                AmpLoPR = 0
                PhaseUpPR = 0
                PhaseLoPR = 0
                dArc = 0
                Do Until dArc >= 2 * Math.PI
                    dEx = Math.Sqrt(dEllPR / dB0) * Math.Cos(dArc)
                    dEy = Math.Sqrt(dEllPR / StdA) * Math.Sin(dArc)
                    dRx = dEx * Math.Cos(dPhi) - dEy * Math.Sin(dPhi)
                    dRy = dEx * Math.Sin(dPhi) + dEy * Math.Cos(dPhi)
                    dPtX = dRx + dP1cPR
                    dPtY = dRy + dP1sPR
                    x = CInt(Fix(dPtX * bufDI) + x_ofs)
                    y = CInt(-Fix(dPtY * bufDI) + y_base)
                    dArc = dArc + Math.PI / 360
                    gr.FillEllipse(Brushes.DarkOrange, x - 1, y - 1, 2, 2)
                Loop
            Else
                dMinVal = dP1cPR ^ 2 + dP1sPR ^ 2
                dMaxVal = dMinVal
                dAngMin = Math.Atan2(dP1sPR, dP1cPR)
                If dAngMin < 0 Then dAngMin = dAngMin + 2 * Math.PI
                dAngMax = Math.Atan2(dP1sPR, dP1cPR)
                If dAngMax < 0 Then dAngMax = dAngMax + 2 * Math.PI
                dArc = 0
                Do Until dArc >= 2 * Math.PI
                    dEx = Math.Sqrt(dEllPR / dB0) * Math.Cos(dArc)
                    dEy = Math.Sqrt(dEllPR / StdA) * Math.Sin(dArc)
                    dRx = dEx * Math.Cos(dPhi) - dEy * Math.Sin(dPhi)
                    dRy = dEx * Math.Sin(dPhi) + dEy * Math.Cos(dPhi)
                    dPtX = dRx + dP1cPR
                    dPtY = dRy + dP1sPR
                    x = CInt(Fix(dPtX * bufDI) + x_ofs)
                    y = CInt(-Fix(dPtY * bufDI) + y_base)
                    dArc = dArc + Math.PI / 360
                    gr.FillEllipse(Brushes.DarkOrange, x - 1, y - 1, 2, 2)
                    dR = dPtX ^ 2 + dPtY ^ 2
                    If dR > dMaxVal Then dMaxVal = dR
                    If dR < dMinVal Then dMinVal = dR
                    dAng = Math.Atan2(dPtY, dPtX)
                    If dAng < 0 Then dAng = dAng + 2 * Math.PI
                    If dAng > dAngMax + Math.PI Then dAng = dAng - 2 * Math.PI
                    If dAng < dAngMax - Math.PI Then dAng = dAng + 2 * Math.PI
                    If dAng > dAngMax Then dAngMax = dAng
                    If dAng < dAngMin Then dAngMin = dAng
                Loop
                AmpUpPR = Math.Sqrt(dMaxVal) - Math.Sqrt(dP1cPR ^ 2 + dP1sPR ^ 2)
                AmpLoPR = Math.Sqrt(dP1cPR ^ 2 + dP1sPR ^ 2) - Math.Sqrt(dMinVal)
                dAng = Math.Atan2(dP1sPR, dP1cPR)
                If dAng > dAngMax + Math.PI Then dAng = dAng - 2 * Math.PI
                If dAng < dAngMax - Math.PI Then dAng = dAng + 2 * Math.PI
                PhaseUpPR = (dAngMax - dAng) * 229.18
                PhaseLoPR = (dAng - dAngMin) * 229.18
            End If
            ' The table has three centered columns at iX/2 − 150, iX/2 and iX/2 + 150, with rows
            ' for iSYS, iDIA and iPR at iY − 90, − 75 and − 60; this first column shows each mean
            ' level with its StdT value in brackets.
            StrFmt.Alignment = StringAlignment.Center
            sTemp = Format(dP0SY, "####0.0") & "[" & Format(StdTS, "###0.0") & "]"
            gr.DrawString(sTemp, fntGrid, Brushes.Red, CInt(iX / 2) - 150, iY - 90, StrFmt)
            sTemp = Format(dP0DI, "####0.0") & "[" & Format(StdTD, "###0.0") & "]"
            gr.DrawString(sTemp, fntGrid, Brushes.Blue, CInt(iX / 2) - 150, iY - 75, StrFmt)
            sTemp = Format(dP0PR, "####0.0") & "[" & Format(StdTP, "###0.0") & "]"
            gr.DrawString(sTemp, fntGrid, Brushes.DarkOrange, CInt(iX / 2) - 150, iY - 60, StrFmt)

            ' Both limits being zero means the origin lay inside the ellipse, so dashes replace
            ' the limits; the minus sign before the lower limit is literal text.
            If AmpUpSY = 0 And AmpLoSY = 0 Then
                sTemp2 = "---/---"
            Else
                sTemp2 = Format(AmpUpSY, "###0.0") & "/-" & Format(AmpLoSY, "##0.0")
            End If
            sTemp = Format(AmpSY, "####0.0") & "[" & sTemp2 & "]"
            gr.DrawString(sTemp, fntGrid, Brushes.Red, CInt(iX / 2), iY - 90, StrFmt)

            If AmpUpDI = 0 And AmpLoDI = 0 Then
                sTemp2 = "---/---"
            Else
                sTemp2 = Format(AmpUpDI, "###0.0") & "/-" & Format(AmpLoDI, "##0.0")
            End If
            sTemp = Format(AmpDI, "####0.0") & "[" & sTemp2 & "]"
            gr.DrawString(sTemp, fntGrid, Brushes.Blue, CInt(iX / 2), iY - 75, StrFmt)

            If AmpUpPR = 0 And AmpLoPR = 0 Then
                sTemp2 = "---/---"
            Else
                sTemp2 = Format(AmpUpPR, "###0.0") & "/-" & Format(AmpLoPR, "##0.0")
            End If
            sTemp = Format(AmpPR, "####0.0") & "[" & sTemp2 & "]"
            gr.DrawString(sTemp, fntGrid, Brushes.DarkOrange, CInt(iX / 2), iY - 60, StrFmt)

            ' Converts the phase in (-2π, 0] to the fitted peak's minutes after midnight, −phase
            ' times 1440/(2π); a phase of −2.0 gives 458.37 minutes.
            dMinSY = -229.18312 * dPhaseSY
            dMinDI = -229.18312 * dPhaseDI
            dMinPR = -229.18312 * dPhasePR

            ' Splits the minutes into an hour and a remainder by subtracting 60 until under 60, so
            ' 458.37 gives hour 7 and 38.37, shown as 07:38; the loop allows 24 steps, matching
            ' the range below 1440 minutes.
            For i = 0 To 23
                If dMinSY < 60 Then
                    nHourSY = i
                    Exit For
                End If
                dMinSY = dMinSY - 60
            Next
            For i = 0 To 23
                If dMinDI < 60 Then
                    nHourDI = i
                    Exit For
                End If
                dMinDI = dMinDI - 60
            Next
            For i = 0 To 23
                If dMinPR < 60 Then
                    nHourPR = i
                    Exit For
                End If
                dMinPR = dMinPR - 60
            Next
            ' Phase limits print as whole minutes after and before the peak time, or as dashes
            ' when the origin lay inside the ellipse.
            If PhaseUpSY = 0 And PhaseLoSY = 0 Then
                sTemp2 = "---/---"
            Else
                sTemp2 = Format(PhaseUpSY, "##0") & "/-" & Format(PhaseLoSY, "##0") & " min"
            End If
            sTemp = Format(nHourSY, "00") & ":" & Format(dMinSY, "00") & "[" & sTemp2 & "]"
            gr.DrawString(sTemp, fntGrid, Brushes.Red, CInt(iX / 2) + 150, iY - 90, StrFmt)

            If PhaseUpDI = 0 And PhaseLoDI = 0 Then
                sTemp2 = "---/---"
            Else
                sTemp2 = Format(PhaseUpDI, "##0") & "/-" & Format(PhaseLoDI, "##0") & " min"
            End If
            sTemp = Format(nHourDI, "00") & ":" & Format(dMinDI, "00") & "[" & sTemp2 & "]"
            gr.DrawString(sTemp, fntGrid, Brushes.Blue, CInt(iX / 2) + 150, iY - 75, StrFmt)

            If PhaseUpPR = 0 And PhaseLoPR = 0 Then
                sTemp2 = "---/---"
            Else
                sTemp2 = Format(PhaseUpPR, "##0") & "/-" & Format(PhaseLoPR, "##0") & " min"
            End If
            sTemp = Format(nHourPR, "00") & ":" & Format(dMinPR, "00") & "[" & sTemp2 & "]"
            gr.DrawString(sTemp, fntGrid, Brushes.DarkOrange, CInt(iX / 2) + 150, iY - 60, StrFmt)

            ' The bottom row holds the three R² values, then, for iSYS and iDIA only, the
            ' percentage 100·2·Amp/(mean level + Amp): a level of 120 with Amp 10 gives 15.4%. The
            ' zero check skips the division when level plus amplitude is 0.
            gr.DrawString(Format(dR2SY, "##0.000"), fntGrid, Brushes.Red, CInt(iX / 2) - 190, iY - 30)
            gr.DrawString(Format(dR2DI, "##0.000"), fntGrid, Brushes.Blue, CInt(iX / 2) - 100, iY - 30)
            gr.DrawString(Format(dR2PR, "##0.000"), fntGrid, Brushes.DarkOrange, CInt(iX / 2) - 10, iY - 30)

            dPctSY = 0
            dPctDI = 0
            If dP0SY + AmpSY <> 0 Then
                dPctSY = 100 * (2 * AmpSY) / (dP0SY + AmpSY)
            End If
            If dP0DI + AmpDI <> 0 Then
                dPctDI = 100 * (2 * AmpDI) / (dP0DI + AmpDI)
            End If

            gr.DrawString(Format(dPctSY, "##0.0") & "%", fntGrid, Brushes.Red, CInt(iX / 2) + 130, iY - 30)
            gr.DrawString(Format(dPctDI, "##0.0") & "%", fntGrid, Brushes.Blue, CInt(iX / 2) + 210, iY - 30)

        Catch ex As Exception
            ' Any exception, including a sStartA that does not match the expected format, is shown
            ' in a critical message box titled with the resource string C4.
            MsgBox("clsGraphManager:" & "DataGraph_Circadian" & ":" & ex.Message,
                   MsgBoxStyle.Critical, modMain.rm.GetString("C4"))

        Finally
            fntGrid.Dispose()
            penSY.Dispose()
            StrFmt.Dispose()
        End Try

    End Sub

End Class
