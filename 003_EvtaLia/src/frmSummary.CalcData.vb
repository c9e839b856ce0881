' Aggregates measurement records over a time window into per-channel statistics and
' threshold-exceedance rates, then pushes the results into summary grids. CalcDataPart fills one
' typCalcData from the records falling between a start time and a number of hours later, choosing
' the O* or K* field set by a flag. It reads _RiseTime, _BedTime and the thresholds in tDataG.
' DispData hands each tCalcData entry and its record set to DispDataPart, showing the second grid
' only in one analysis mode and the last two only when _RiseTime and _BedTime differ.
Partial Public Class frmSummary
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

#End Region

    ''' <summary>
    ''' Accumulates into the ByRef tCalcData without resetting counters, sums or nMin/nMax, so the
    ''' caller must seed them. Returns True only after every pass completes. Returns False when
    ''' tData is Nothing, when no non-excluded record is in the window, or after an error message.
    ''' </summary>
    Private Function CalcDataPart(ByVal bModeOsc As Boolean, ByRef tCalcData As typCalcData, ByVal tData() As ControlDB.clsMeasSub.tMeasSub, _
        ByVal dtStart As Date, ByVal nPeriod As Integer) As Boolean

        Dim I As Integer
        Dim dtEnd As Date
        Dim dtRiseTime As Date
        Dim dtBedTime As Date
        Dim dtTime As Date

        CalcDataPart = False

        If tData Is Nothing Then Exit Function
        On Error GoTo L0

        ' The window is half-open. For example, dtStart 06:00 with nPeriod 24 gives dtEnd 06:00
        ' the next day: a record at exactly 06:00 on the start day counts, but one at 06:00 on the
        ' next day does not.
        dtEnd = DateAdd(DateInterval.Hour, nPeriod, dtStart)

        For I = LBound(tData) To UBound(tData)
            If dtStart > tData(I).MeasDateTime Or tData(I).MeasDateTime >= dtEnd Then Continue For

            If tData(I).Exclude = True Then
                tCalcData.nQtyInvalid += 1
            Else
                tCalcData.nQtyEffective += 1

                ' Parts 0 to 3 hold the Sys, Dia, Map and Pul values. bModeOsc picks the O fields,
                ' otherwise the K fields.
                tCalcData.tCalcPart(0).lnSum += IIf(bModeOsc = True, tData(I).OSys, tData(I).KSys)
                If IIf(bModeOsc = True, tData(I).OSys, tData(I).KSys) > tCalcData.tCalcPart(0).nMax Then tCalcData.tCalcPart(0).nMax = IIf(bModeOsc = True, tData(I).OSys, tData(I).KSys)
                If IIf(bModeOsc = True, tData(I).OSys, tData(I).KSys) < tCalcData.tCalcPart(0).nMin Then tCalcData.tCalcPart(0).nMin = IIf(bModeOsc = True, tData(I).OSys, tData(I).KSys)
                tCalcData.tCalcPart(1).lnSum += IIf(bModeOsc = True, tData(I).ODia, tData(I).KDia)
                If IIf(bModeOsc = True, tData(I).ODia, tData(I).KDia) > tCalcData.tCalcPart(1).nMax Then tCalcData.tCalcPart(1).nMax = IIf(bModeOsc = True, tData(I).ODia, tData(I).KDia)
                If IIf(bModeOsc = True, tData(I).ODia, tData(I).KDia) < tCalcData.tCalcPart(1).nMin Then tCalcData.tCalcPart(1).nMin = IIf(bModeOsc = True, tData(I).ODia, tData(I).KDia)
                tCalcData.tCalcPart(2).lnSum += IIf(bModeOsc = True, tData(I).OMap, tData(I).KMap)
                If IIf(bModeOsc = True, tData(I).OMap, tData(I).KMap) > tCalcData.tCalcPart(2).nMax Then tCalcData.tCalcPart(2).nMax = IIf(bModeOsc = True, tData(I).OMap, tData(I).KMap)
                If IIf(bModeOsc = True, tData(I).OMap, tData(I).KMap) < tCalcData.tCalcPart(2).nMin Then tCalcData.tCalcPart(2).nMin = IIf(bModeOsc = True, tData(I).OMap, tData(I).KMap)
                tCalcData.tCalcPart(3).lnSum += IIf(bModeOsc = True, tData(I).OPul, tData(I).KPul)
                If IIf(bModeOsc = True, tData(I).OPul, tData(I).KPul) > tCalcData.tCalcPart(3).nMax Then tCalcData.tCalcPart(3).nMax = IIf(bModeOsc = True, tData(I).OPul, tData(I).KPul)
                If IIf(bModeOsc = True, tData(I).OPul, tData(I).KPul) < tCalcData.tCalcPart(3).nMin Then tCalcData.tCalcPart(3).nMin = IIf(bModeOsc = True, tData(I).OPul, tData(I).KPul)
            End If
        Next
        ' Leaves early with the counts and sums already updated. This also avoids dividing by zero
        ' below.
        If tCalcData.nQtyEffective = 0 Then Exit Function
        tCalcData.tCalcPart(0).fAve = tCalcData.tCalcPart(0).lnSum / tCalcData.nQtyEffective
        tCalcData.tCalcPart(1).fAve = tCalcData.tCalcPart(1).lnSum / tCalcData.nQtyEffective
        tCalcData.tCalcPart(2).fAve = tCalcData.tCalcPart(2).lnSum / tCalcData.nQtyEffective
        tCalcData.tCalcPart(3).fAve = tCalcData.tCalcPart(3).lnSum / tCalcData.nQtyEffective
        ' A second pass is needed because deviations need the finished averages. Its filters must
        ' match the first loop's, or the sums would cover different records.
        For I = LBound(tData) To UBound(tData)
            If dtStart > tData(I).MeasDateTime Or tData(I).MeasDateTime >= dtEnd Then Continue For
            If tData(I).Exclude = True Then Continue For
            tCalcData.tCalcPart(0).fSD += (IIf(bModeOsc = True, tData(I).OSys, tData(I).KSys) - tCalcData.tCalcPart(0).fAve) ^ 2
            tCalcData.tCalcPart(1).fSD += (IIf(bModeOsc = True, tData(I).ODia, tData(I).KDia) - tCalcData.tCalcPart(1).fAve) ^ 2
            tCalcData.tCalcPart(2).fSD += (IIf(bModeOsc = True, tData(I).OMap, tData(I).KMap) - tCalcData.tCalcPart(2).fAve) ^ 2
            tCalcData.tCalcPart(3).fSD += (IIf(bModeOsc = True, tData(I).OPul, tData(I).KPul) - tCalcData.tCalcPart(3).fAve) ^ 2
        Next
        For I = LBound(tCalcData.tCalcPart) To UBound(tCalcData.tCalcPart)
            ' Uses the sample SD (divide by n-1). For values 120, 130 and 140: the mean is 130,
            ' the squared deviations sum to 200, 200/2 = 100, so SD = 10, SE = 10/√3 ≈ 5.77 and CV
            ' = 10/130*100 ≈ 7.69. With a single record these are set to -99999 instead.
            If tCalcData.nQtyEffective > 1 Then
                tCalcData.tCalcPart(I).fSD = (tCalcData.tCalcPart(I).fSD / (tCalcData.nQtyEffective - 1)) ^ 0.5
                tCalcData.tCalcPart(I).fSE = tCalcData.tCalcPart(I).fSD / (tCalcData.nQtyEffective ^ 0.5)
                tCalcData.tCalcPart(I).fCV = tCalcData.tCalcPart(I).fSD / tCalcData.tCalcPart(I).fAve * 100
            Else
                tCalcData.tCalcPart(I).fSD = -99999
                tCalcData.tCalcPart(I).fSE = -99999
                tCalcData.tCalcPart(I).fCV = -99999
            End If
        Next
        ' Strips the date so only time of day is compared. An empty or unparsable value leaves the
        ' Date default, whose time is midnight. If both are unset they are therefore equal.
        If _RiseTime <> "" Then
            If IsDate(_RiseTime) Then
                dtRiseTime = CDate(_RiseTime)
                dtRiseTime = CDate(dtRiseTime.ToString("HH:mm:ss"))
            End If
        End If

        If _BedTime <> "" Then
            If IsDate(_BedTime) Then
                dtBedTime = CDate(_BedTime)
                dtBedTime = CDate(dtBedTime.ToString("HH:mm:ss"))
            End If
        End If

        For I = LBound(tData) To UBound(tData)
            If dtStart > tData(I).MeasDateTime Or tData(I).MeasDateTime >= dtEnd Then Continue For
            If tData(I).Exclude = True Then Continue For
            ' The measurement time is normalised the same way, so it compares with rise and bed on
            ' time of day alone.
            dtTime = CDate(tData(I).MeasDateTime.ToString("HH:mm:ss"))
            ' Equal rise and bed times apply the HpAIS/HpAID thresholds to every record.
            If dtRiseTime = dtBedTime Then
                If (IIf(bModeOsc = True, tData(I).OSys, tData(I).KSys) > tDataG.HpAIS) Then
                    tCalcData.fMaxPrsRate += 1
                End If
                If (IIf(bModeOsc = True, tData(I).ODia, tData(I).KDia) > tDataG.HpAID) Then
                    tCalcData.fMinPrsRate += 1
                End If

            ElseIf (dtRiseTime < dtBedTime And (dtRiseTime <= dtTime) And (dtTime < dtBedTime)) Or (dtRiseTime > dtBedTime And ((dtRiseTime <= dtTime) Or (dtTime < dtBedTime))) Then
                If (IIf(bModeOsc = True, tData(I).OSys, tData(I).KSys) > tDataG.HpAIS) Then
                    tCalcData.fMaxPrsRate += 1
                End If
                If (IIf(bModeOsc = True, tData(I).ODia, tData(I).KDia) > tDataG.HpAID) Then
                    tCalcData.fMinPrsRate += 1
                End If
            Else
                If ((IIf(bModeOsc = True, tData(I).OSys, tData(I).KSys)) > tDataG.HpSIS) Then
                    tCalcData.fMaxPrsRate += 1
                End If
                If ((IIf(bModeOsc = True, tData(I).ODia, tData(I).KDia)) > tDataG.HpSID) Then
                    tCalcData.fMinPrsRate += 1
                End If
            End If
        Next
        ' Turns the counts into percentages of effective records; for example, 6 of 24 gives 25.
        tCalcData.fMaxPrsRate = tCalcData.fMaxPrsRate / tCalcData.nQtyEffective * 100
        tCalcData.fMinPrsRate = tCalcData.fMinPrsRate / tCalcData.nQtyEffective * 100

        ' Unlike tCalcPart's min/max, these extremes are reset here. Values are assumed to lie
        ' between 0 and 99999. Strict comparisons keep the first record in array order on ties.
        tCalcData.fMaxPrsMax = 0
        tCalcData.fMinPrsMax = 0
        tCalcData.fMaxPrsMin = 99999
        tCalcData.fMinPrsMin = 99999

        For I = LBound(tData) To UBound(tData)
            If dtStart > tData(I).MeasDateTime Or tData(I).MeasDateTime >= dtEnd Then Continue For
            If tData(I).Exclude = True Then Continue For
            If IIf(bModeOsc = True, tData(I).OSys, tData(I).KSys) > tCalcData.fMaxPrsMax Then
                tCalcData.fMaxPrsMax = IIf(bModeOsc = True, tData(I).OSys, tData(I).KSys)
                tCalcData.dtMaxPrsMax = tData(I).MeasDateTime
            End If
            If IIf(bModeOsc = True, tData(I).OSys, tData(I).KSys) < tCalcData.fMaxPrsMin Then
                tCalcData.fMaxPrsMin = IIf(bModeOsc = True, tData(I).OSys, tData(I).KSys)
                tCalcData.dtMaxPrsMin = tData(I).MeasDateTime
            End If
            If IIf(bModeOsc = True, tData(I).ODia, tData(I).KDia) > tCalcData.fMinPrsMax Then
                tCalcData.fMinPrsMax = IIf(bModeOsc = True, tData(I).ODia, tData(I).KDia)
                tCalcData.dtMinPrsMax = tData(I).MeasDateTime
            End If
            If IIf(bModeOsc = True, tData(I).ODia, tData(I).KDia) < tCalcData.fMinPrsMin Then
                tCalcData.fMinPrsMin = IIf(bModeOsc = True, tData(I).ODia, tData(I).KDia)
                tCalcData.dtMinPrsMin = tData(I).MeasDateTime
            End If

        Next

        Return True


' Reached only by an error jump, since Return True comes first. It reports the error and returns
' False.
L0:
        MsgBox("CalcDataPart_Err:" & Err.Description, MsgBoxStyle.Critical, rm.GetString("C4"))
        Exit Function
    End Function

    ''' <summary>
    ''' Pairs each tCalcData index with its record array and grid. The results of DispDataPart are
    ''' not checked.
    ''' </summary>
    Private Function DispData() As Boolean

        DispData = False

        DispDataPart(0, tCalcData(0), tDataSA, vspSummary1)
        If tDataM(0).AnalyzeMode = eMode.モードA Then DispDataPart(1, tCalcData(1), tDataSP, vspSummary2)

        ' Compares the raw strings, not the parsed times of day used in CalcDataPart.
        If _RiseTime <> _BedTime Then
            DispDataPart(2, tCalcData(2), tDataSW, vspSummary3)
            DispDataPart(3, tCalcData(3), tDataSS, vspSummary4)
        End If
        DispData = True
    End Function
End Class
