' Fills one summary sheet of a FarPoint Spread grid with blood-pressure statistics for a single
' time window chosen by nIndex. It writes the window label, the valid and invalid day counts, a
' min/mean/max/SD/SE/CV table for each measure, threshold pairs, pressure ratios and the extreme
' readings with their times. All numbers arrive precomputed in typCalcData, and the method only
' formats and places them, reading patient, period and threshold values from the form-level
' tDataP, tDataM and tDataG. Option Strict Off lets numeric fields, and the Object returned by
' IIf, be passed straight to SetText as text. The Boolean result tells the caller whether the
' sheet was written without an exception.
Option Strict Off
Option Explicit On 
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmSummary
    Inherits System.Windows.Forms.Form

#Region "所定の時間帯別サマリデータの表示"

    Private Function DispDataPart(ByVal nIndex As Integer, ByVal tCalcData As typCalcData, ByVal tData() As ControlDB.clsMeasSub.tMeasSub, ByVal vasData As FpSpread) As Boolean
        '********************************************************************************
        'Summary	:所定の時間帯別サマリデータの表示
        'Argument	:nIndex     - (I) 0:全期間,1:部分期間,2:起床から就寝,3:就寝から起床
        '         :tCalcData  - (I/O) 表示用データ
        '         :vasData    - (I/O) 表示する先のSpreadオブジェクト
        'Returns	:True-成功、False-失敗
        '********************************************************************************
        Dim vasCalcData As FpSpread

        ' The result starts as False and becomes True only after every cell is written, so both
        ' the Nothing check below and any caught exception report failure to the caller.
        DispDataPart = False
        Try
            ' A Nothing tData returns False before the grid is enabled or any cell is touched.
            If tData Is Nothing Then Exit Function        '引数チェック

            vasCalcData = vasData
            vasCalcData.Enabled = True
            ' SuspendLayout batches the many SetText calls below into a single relayout, which
            ' ResumeLayout releases at the end.
            vasCalcData.SuspendLayout()

            '患者名を表示
            vasCalcData.ActiveSheet.SetText(1, 3, tDataP(0).LastName & " " & tDataP(0).FirstName)

            ' Cases 0 and 1 write the period length and a start->end range from tDataM. Cases 2
            ' and 3 write only the rise/bed text in cell (3,2) and leave cell (3,4) as it was. Any
            ' other nIndex writes nothing in row 3.
            Select Case nIndex
                Case 0      '全期間
                    vasCalcData.ActiveSheet.SetText(3, 2, tDataM(0).PeriodAll)
                    ' The end time is the start plus PeriodAll hours via DateAdd, so a PeriodAll
                    ' of 48 gives a range ending two days after StartAll. Both ends use the same
                    ' language and area formatting.
                    vasCalcData.ActiveSheet.SetText(3, 4, ChgDateFormatToString(tDataM(0).StartAll, sLang, sArea, True, True) & "->" & ChgDateFormatToString(DateAdd(DateInterval.Hour, tDataM(0).PeriodAll, tDataM(0).StartAll), sLang, sArea, True, True))
                Case 1      '部分期間
                    vasCalcData.ActiveSheet.SetText(3, 2, tDataM(0).PeriodPart)
                    vasCalcData.ActiveSheet.SetText(3, 4, ChgDateFormatToString(tDataM(0).StartPart, sLang, sArea, True, True) & "->" & ChgDateFormatToString(DateAdd(DateInterval.Hour, tDataM(0).PeriodPart, tDataM(0).StartPart), sLang, sArea, True, True))
                Case 2      '起床から就寝
                    ' Case 2 puts the rise time first and case 3 puts the bed time first, so the
                    ' arrow runs from the window's start to its end.
                    vasCalcData.ActiveSheet.SetText(3, 2, _RiseTime & "->" & _BedTime)
                Case 3      '就寝から起床
                    vasCalcData.ActiveSheet.SetText(3, 2, _BedTime & "->" & _RiseTime)
            End Select

            '有効回収日数
            vasCalcData.ActiveSheet.SetText(4, 2, tCalcData.nQtyEffective)

            '無効日数-全期間、部分期間、起床から就寝、就寝から起床に対する値を表示
            vasCalcData.ActiveSheet.SetText(5, 2, tCalcData.nQtyInvalid)
            ' A zero total would divide by zero, so "---" is shown in place of a percentage.
            If tCalcData.nQtyEffective + tCalcData.nQtyInvalid = 0 Then
                vasCalcData.ActiveSheet.SetText(5, 3, "---")
            Else
                ' Shows the invalid days as a share of all days, in percent with one decimal: 6
                ' effective and 2 invalid days give 2 / 8 * 100 = 25, shown as "25.0".
                vasCalcData.ActiveSheet.SetText(5, 3, Format(tCalcData.nQtyInvalid / (tCalcData.nQtyEffective + tCalcData.nQtyInvalid) * 100, "##0.0"))
            End If

            ' With no effective days, every statistic cell is overwritten with "---", replacing
            ' whatever the sheet held before, instead of reading tCalcPart.
            If tCalcData.nQtyEffective = 0 Then     '有効データが１件もない場合

                vasCalcData.ActiveSheet.SetText(8, 2, "---")
                vasCalcData.ActiveSheet.SetText(8, 3, "---")
                vasCalcData.ActiveSheet.SetText(8, 4, "---")
                vasCalcData.ActiveSheet.SetText(8, 5, "---")
                vasCalcData.ActiveSheet.SetText(8, 6, "---")
                vasCalcData.ActiveSheet.SetText(8, 7, "---")
                vasCalcData.ActiveSheet.SetText(9, 2, "---")
                vasCalcData.ActiveSheet.SetText(9, 3, "---")
                vasCalcData.ActiveSheet.SetText(9, 4, "---")
                vasCalcData.ActiveSheet.SetText(9, 5, "---")
                vasCalcData.ActiveSheet.SetText(9, 6, "---")
                vasCalcData.ActiveSheet.SetText(9, 7, "---")
                vasCalcData.ActiveSheet.SetText(10, 2, "---")
                vasCalcData.ActiveSheet.SetText(10, 3, "---")
                vasCalcData.ActiveSheet.SetText(10, 4, "---")
                vasCalcData.ActiveSheet.SetText(10, 5, "---")
                vasCalcData.ActiveSheet.SetText(10, 6, "---")
                vasCalcData.ActiveSheet.SetText(10, 7, "---")
                vasCalcData.ActiveSheet.SetText(11, 2, "---")
                vasCalcData.ActiveSheet.SetText(11, 3, "---")
                vasCalcData.ActiveSheet.SetText(11, 4, "---")
                vasCalcData.ActiveSheet.SetText(11, 5, "---")
                vasCalcData.ActiveSheet.SetText(11, 6, "---")
                vasCalcData.ActiveSheet.SetText(11, 7, "---")

                ' Row 13 is blanked only for windows 0 and 1, which matches the populated branch,
                ' where only those windows write row 13.
                Select Case nIndex
                    Case 0, 1   '全期間・部分期間
                        vasCalcData.ActiveSheet.SetText(13, 3, "---/---")
                        vasCalcData.ActiveSheet.SetText(14, 3, "---/---")
                        vasCalcData.ActiveSheet.SetText(16, 3, "---")
                        vasCalcData.ActiveSheet.SetText(17, 3, "---")
                    Case 2      '起床から就寝
                        vasCalcData.ActiveSheet.SetText(14, 3, "---/---")
                        vasCalcData.ActiveSheet.SetText(16, 3, "---")
                        vasCalcData.ActiveSheet.SetText(17, 3, "---")
                    Case 3      '就寝から起床
                        vasCalcData.ActiveSheet.SetText(14, 3, "---/---")
                        vasCalcData.ActiveSheet.SetText(16, 3, "---")
                        vasCalcData.ActiveSheet.SetText(17, 3, "---")
                End Select

                vasCalcData.ActiveSheet.SetText(19, 2, "---")
                vasCalcData.ActiveSheet.SetText(19, 4, "---")
                vasCalcData.ActiveSheet.SetText(20, 2, "---")
                vasCalcData.ActiveSheet.SetText(20, 4, "---")
                vasCalcData.ActiveSheet.SetText(21, 2, "---")
                vasCalcData.ActiveSheet.SetText(21, 4, "---")
                vasCalcData.ActiveSheet.SetText(22, 2, "---")
                vasCalcData.ActiveSheet.SetText(22, 4, "---")

            Else                                    '有効データが１件以上存在する場合

                '最高血圧 - 全期間、部分期間、起床から就寝、就寝から起床に対する値を表示
                vasCalcData.ActiveSheet.SetText(8, 2, tCalcData.tCalcPart(0).nMin)
                ' Averages are rounded to whole numbers by "##0", so 123.6 shows as "124". Min and
                ' max are passed through unformatted.
                vasCalcData.ActiveSheet.SetText(8, 3, Format(tCalcData.tCalcPart(0).fAve, "##0"))
                vasCalcData.ActiveSheet.SetText(8, 4, tCalcData.tCalcPart(0).nMax)
                ' A value of -99999 in fSD, fSE or fCV is shown as "---". Any other value gets two
                ' decimals, so 8.5 becomes "8.50". Rows 9 to 11 follow the same rule for
                ' tCalcPart(1) to tCalcPart(3).
                vasCalcData.ActiveSheet.SetText(8, 5, IIf(tCalcData.tCalcPart(0).fSD = -99999, "---", Format(tCalcData.tCalcPart(0).fSD, "##0.00")))
                vasCalcData.ActiveSheet.SetText(8, 6, IIf(tCalcData.tCalcPart(0).fSE = -99999, "---", Format(tCalcData.tCalcPart(0).fSE, "##0.00")))
                vasCalcData.ActiveSheet.SetText(8, 7, IIf(tCalcData.tCalcPart(0).fCV = -99999, "---", Format(tCalcData.tCalcPart(0).fCV, "##0.00")))
                '最低血圧 - 全期間、部分期間、起床から就寝、就寝から起床に対する値を表示
                vasCalcData.ActiveSheet.SetText(9, 2, tCalcData.tCalcPart(1).nMin)
                vasCalcData.ActiveSheet.SetText(9, 3, Format(tCalcData.tCalcPart(1).fAve, "##0"))
                vasCalcData.ActiveSheet.SetText(9, 4, tCalcData.tCalcPart(1).nMax)
                vasCalcData.ActiveSheet.SetText(9, 5, IIf(tCalcData.tCalcPart(1).fSD = -99999, "---", Format(tCalcData.tCalcPart(1).fSD, "##0.00")))
                vasCalcData.ActiveSheet.SetText(9, 6, IIf(tCalcData.tCalcPart(1).fSE = -99999, "---", Format(tCalcData.tCalcPart(1).fSE, "##0.00")))
                vasCalcData.ActiveSheet.SetText(9, 7, IIf(tCalcData.tCalcPart(1).fCV = -99999, "---", Format(tCalcData.tCalcPart(1).fCV, "##0.00")))
                '脈拍数 - 全期間、部分期間、起床から就寝、就寝から起床に対する値を表示
                vasCalcData.ActiveSheet.SetText(10, 2, tCalcData.tCalcPart(2).nMin)
                vasCalcData.ActiveSheet.SetText(10, 3, Format(tCalcData.tCalcPart(2).fAve, "##0"))
                vasCalcData.ActiveSheet.SetText(10, 4, tCalcData.tCalcPart(2).nMax)
                vasCalcData.ActiveSheet.SetText(10, 5, IIf(tCalcData.tCalcPart(2).fSD = -99999, "---", Format(tCalcData.tCalcPart(2).fSD, "##0.00")))
                vasCalcData.ActiveSheet.SetText(10, 6, IIf(tCalcData.tCalcPart(2).fSE = -99999, "---", Format(tCalcData.tCalcPart(2).fSE, "##0.00")))
                vasCalcData.ActiveSheet.SetText(10, 7, IIf(tCalcData.tCalcPart(2).fCV = -99999, "---", Format(tCalcData.tCalcPart(2).fCV, "##0.00")))
                '脈圧 - 全期間、部分期間、起床から就寝、就寝から起床に対する値を表示
                vasCalcData.ActiveSheet.SetText(11, 2, tCalcData.tCalcPart(3).nMin)
                vasCalcData.ActiveSheet.SetText(11, 3, Format(tCalcData.tCalcPart(3).fAve, "##0"))
                vasCalcData.ActiveSheet.SetText(11, 4, tCalcData.tCalcPart(3).nMax)
                vasCalcData.ActiveSheet.SetText(11, 5, IIf(tCalcData.tCalcPart(3).fSD = -99999, "---", Format(tCalcData.tCalcPart(3).fSD, "##0.00")))
                vasCalcData.ActiveSheet.SetText(11, 6, IIf(tCalcData.tCalcPart(3).fSE = -99999, "---", Format(tCalcData.tCalcPart(3).fSE, "##0.00")))
                vasCalcData.ActiveSheet.SetText(11, 7, IIf(tCalcData.tCalcPart(3).fCV = -99999, "---", Format(tCalcData.tCalcPart(3).fCV, "##0.00")))

                ' Both threshold rows are filled only for windows 0 and 1. The rise-to-bed window
                ' puts the HpAIS/HpAID pair in row 14, and the bed-to-rise window puts HpSIS/HpSID
                ' there, so what row 14 shows depends on nIndex.
                Select Case nIndex
                    Case 0, 1   '全期間・部分期間
                        '高血圧基準値
                        vasCalcData.ActiveSheet.SetText(13, 3, tDataG.HpAIS.ToString & "/" & tDataG.HpAID.ToString)
                        vasCalcData.ActiveSheet.SetText(14, 3, tDataG.HpSIS.ToString & "/" & tDataG.HpSID.ToString)
                        '最大・最小血圧比
                        vasCalcData.ActiveSheet.SetText(16, 3, Format(tCalcData.fMaxPrsRate, "##0.0"))
                        ' The two ratios are written identically for every window and always use
                        ' one decimal, unlike the two-decimal dispersion values above.
                        vasCalcData.ActiveSheet.SetText(17, 3, Format(tCalcData.fMinPrsRate, "##0.0"))
                    Case 2      '起床から就寝
                        '高血圧基準値
                        vasCalcData.ActiveSheet.SetText(14, 3, tDataG.HpAIS.ToString & "/" & tDataG.HpAID.ToString)
                        '最大・最小血圧比
                        vasCalcData.ActiveSheet.SetText(16, 3, Format(tCalcData.fMaxPrsRate, "##0.0"))
                        vasCalcData.ActiveSheet.SetText(17, 3, Format(tCalcData.fMinPrsRate, "##0.0"))
                    Case 3      '就寝から起床
                        '高血圧基準値
                        vasCalcData.ActiveSheet.SetText(14, 3, tDataG.HpSIS.ToString & "/" & tDataG.HpSID.ToString)
                        '最大・最小血圧比
                        vasCalcData.ActiveSheet.SetText(16, 3, Format(tCalcData.fMaxPrsRate, "##0.0"))
                        vasCalcData.ActiveSheet.SetText(17, 3, Format(tCalcData.fMinPrsRate, "##0.0"))
                End Select

                '最高血圧の最大値及び測定時間 - 全期間、部分期間、起床から就寝、就寝から起床に対する値を表示
                vasCalcData.ActiveSheet.SetText(19, 2, tCalcData.fMaxPrsMax)
                ' Each extreme reading sits in column 2, with its measurement time in column 4,
                ' formatted with the same sLang and sArea settings as the period range.
                vasCalcData.ActiveSheet.SetText(19, 4, ChgDateFormatToString(tCalcData.dtMaxPrsMax, sLang, sArea, True, True))
                '最高血圧の最小値及び測定時間 - 全期間、部分期間、起床から就寝、就寝から起床に対する値を表示
                vasCalcData.ActiveSheet.SetText(20, 2, tCalcData.fMaxPrsMin)
                vasCalcData.ActiveSheet.SetText(20, 4, ChgDateFormatToString(tCalcData.dtMaxPrsMin, sLang, sArea, True, True))
                '最低血圧の最大値及び測定時間 - 全期間、部分期間、起床から就寝、就寝から起床に対する値を表示
                vasCalcData.ActiveSheet.SetText(21, 2, tCalcData.fMinPrsMax)
                vasCalcData.ActiveSheet.SetText(21, 4, ChgDateFormatToString(tCalcData.dtMinPrsMax, sLang, sArea, True, True))
                '最低血圧の最小値及び測定時間 - 全期間、部分期間、起床から就寝、就寝から起床に対する値を表示
                vasCalcData.ActiveSheet.SetText(22, 2, tCalcData.fMinPrsMin)
                vasCalcData.ActiveSheet.SetText(22, 4, ChgDateFormatToString(tCalcData.dtMinPrsMin, sLang, sArea, True, True))

            End If
            ' Releases the layout suspension from the start so the grid redraws once with all the
            ' new cell values.
            vasCalcData.ResumeLayout()
            ' Only the local reference is cleared; the grid itself stays with the caller through
            ' vasData.
            vasCalcData = Nothing

            ' Success is set here, after the last cell has been written, just before leaving.
            DispDataPart = True
            Exit Function
        Catch ex As Exception
            ' The message names the form and the method before the exception text, and the caller
            ' also sees the failure through the False result below.
            MsgBox("frmSummary:DispDataPart:" & ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton1, rm.GetString("C4"))
        End Try
        ' Reached only after the Catch has run, so an exception always yields False.
        Return False
    End Function

#End Region
End Class
