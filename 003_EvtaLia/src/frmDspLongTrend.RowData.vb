' Fills the long-trend spreadsheet with one row per measurement and then builds the graph data for
' the current display window from that same sheet. DispSprRowData appends a row at index nSum from
' either the blood pressure fields or the oscillometric fields of one record. GraphDraw later
' reads those cells back by column index, parsing column 0 as a date and columns 1 to 5 and 9 as
' values, so both methods must keep the same column layout. GraphDraw works out a window from the
' first graph record's time, the X-axis combo and the scroll value. It collects the rows inside
' that window plus one neighbouring row on each side, then loads the main measurement record and
' calls Graph_Init and Graph_Draw.
Option Strict Off
Option Explicit On

Imports System.Globalization
Imports ControlDB
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win

Partial Public Class frmDspLongTrend
	Inherits System.Windows.Forms.Form

	'グラフ表示用

	'縦軸の左値


    ''' <summary>
    ''' １件分の測定データをスプレッドの行へ表示
    ''' </summary>
    ''' <param name="bDspOsc">FALSE:血圧測定 TRUE:オシロメトリック法測定 </param>
    ''' <returns>TRUE:正常 FALSE:エラー</returns>
    ''' <remarks></remarks>
    Private Function DispSprRowData _
    (ByVal bDspOsc As Boolean, ByVal vasTemp As FpSpread, ByVal tDataS() As clsMeasSub.tMeasSub _
            , ByVal nCnt As Integer, ByRef nSum As Integer, sMach As String) As Boolean
        DispSprRowData = True
        Try
            '血圧行データの表示
            If bDspOsc = False Then
                With vasTemp.ActiveSheet
                    ' The sheet grows by one row per call, and nSum is ByRef, so the caller's
                    ' counter advances. For example, nSum=3 sets RowCount to 4, fills row 3 and
                    ' returns with nSum=4.
                    .RowCount = nSum + 1 '行数設定
                    .SetRowHeight(nSum, 17) '行の高さ
                    .SetRowSizeable(nSum, False) 'この行の高さ変更不能
                    ' GraphDraw parses this text back with ChgDateFormatNo plus " HH:mm", so this
                    ' format and that one must agree or the graph step throws.
                    .SetText(nSum, 0, ChgDateFormatToString(tDataS(nCnt).MeasDateTime, sLang, sArea, True, True, False)) '時刻

                    '血圧データがあった場合
                    If Val(tDataS(nCnt).KError) = 0 Then
                        ' Val gives 0 for an empty or non-numeric error code as well as for "0",
                        ' so such records show values. Any nonzero code shows "---" in the five
                        ' value columns instead.
                        .SetText(nSum, 1, tDataS(nCnt).KSys) '収縮期血圧
                        .SetText(nSum, 2, tDataS(nCnt).KDia) '拡張期血圧
                        .SetText(nSum, 3, tDataS(nCnt).KMap)    '平均血圧
                        .SetText(nSum, 4, tDataS(nCnt).KPul)    '脈拍
                        .SetText(nSum, 5, Format(tDataS(nCnt).KDP, "##0.0"))  'DP
                    Else '測定エラーの場合 "---"表示
                        .SetText(nSum, 1, "---") '収縮期血圧
                        .SetText(nSum, 2, "---") '拡張期血圧
                        .SetText(nSum, 3, "---")  '平均血圧
                        .SetText(nSum, 4, "---")     '脈拍
                        .SetText(nSum, 5, "---") 'DP
                    End If
                    ' The status text is looked up from the event code for the given machine.
                    .SetText(nSum, 6, GetEventContent(sMach, tDataS(nCnt).KEcode)) '測定状態
                    ' The mode label from resource L2003 marks the row as a blood pressure
                    ' measurement; the other branch uses L2008.
                    .SetText(nSum, 7, rm.GetString("L2003")) '測定モード
                    .SetText(nSum, 8, tDataS(nCnt).KError)    '測定エラーコード
                    ' The exclude flag is stored as 1 or 0, and GraphDraw accepts either True or 1
                    ' when reading it back.
                    .SetValue(nSum, 9, IIf(tDataS(nCnt).Exclude = True, 1, 0))    '除外フラグ
                    .SetText(nSum, 10, tDataS(nCnt).Comment)    'コメント
                    .SetText(nSum, 11, tDataS(nCnt).ID)    'ID
                    nSum += 1
                End With
            ElseIf bDspOsc = True Then
                ' The layout is the same as the branch above but uses the O-prefixed fields. The
                ' column order must match because GraphDraw reads by index.
                With vasTemp.ActiveSheet
                    .RowCount = nSum + 1 '行数設定
                    .SetRowHeight(nSum, 17) '行の高さ
                    .SetRowSizeable(nSum, False) 'この行の高さ変更不能
                    .SetText(nSum, 0, ChgDateFormatToString(tDataS(nCnt).MeasDateTime, sLang, sArea, True, True, False)) '時刻
                    '血圧データがあった場合
                    If Val(tDataS(nCnt).OError) = 0 Then
                        .SetText(nSum, 1, tDataS(nCnt).OSys) '収縮期血圧
                        .SetText(nSum, 2, tDataS(nCnt).ODia) '拡張期血圧
                        .SetText(nSum, 3, tDataS(nCnt).OMap)    '平均血圧
                        .SetText(nSum, 4, tDataS(nCnt).OPul)    '脈拍
                        .SetText(nSum, 5, Format(tDataS(nCnt).ODP, "##0.0"))  'DP
                    Else '測定エラーの場合 "---"表示
                        .SetText(nSum, 1, "---") '収縮期血圧
                        .SetText(nSum, 2, "---") '拡張期血圧
                        .SetText(nSum, 3, "---")  '平均血圧
                        .SetText(nSum, 4, "---")     '脈拍
                        .SetText(nSum, 5, "---")  'DP
                    End If
                    .SetText(nSum, 6, GetEventContent(sMach, tDataS(nCnt).OEcode)) '測定状態
                    .SetText(nSum, 7, rm.GetString("L2008")) '測定モード
                    .SetText(nSum, 8, tDataS(nCnt).OError) '測定エラーコード
                    .SetValue(nSum, 9, IIf(tDataS(nCnt).Exclude = True, 1, 0))    '除外フラグ
                    .SetText(nSum, 10, tDataS(nCnt).Comment)    'コメント
                    .SetText(nSum, 11, tDataS(nCnt).ID)    'ID
                    nSum += 1
                End With
            End If
            Return True
        Catch ex As Exception
            ' On any exception the user sees a message and False is returned. The row may already
            ' have been added while nSum stays unchanged.
            MsgBox("frmDspGraph:DispSprRowData:" & ex.Message, MsgBoxStyle.Exclamation, rm.GetString("C4"))
            Return False
        End Try
    End Function
    '***********************************************************************************
	'機　能： 表示期間内のグラフ用データをグラフ用配列へ格納し、グラフを描画
	'
	'返　値： なし
	'***********************************************************************************
    Private Sub GraphDraw(ByVal ScrollBarValue As Integer)


        Dim MeasDate As Date
        Dim dblRow As Integer
        Dim pt As Integer
        Dim sTemp As String
        Dim lngCnt As Long

        Dim sIdent As String

        ' Builds the culture name from the language plus an optional "-area" suffix. For example,
        ' "ja" and "JP" give "ja-JP", and an empty area gives just the language.
        sIdent = modMain.sLang & IIf(modMain.sArea <> "", "-" & modMain.sArea, "")

        Dim ci As New CultureInfo(sIdent, True)

        Try
            ' The window is anchored on the first measurement of the first graph record. Empty
            ' arrays throw here, and the Catch ends the draw.
            StartDate = tGraphData(0).tMeasData(0).MeasDateTime
            Select Case cmbX1.SelectedIndex
                Case 0
                    ' Cases 0 and 1 cut the anchor back to the whole hour, then move 24 or 48
                    ' hours per scroll step, so each window is exactly one step long. For example,
                    ' a 10:37:15 reading with scroll value 2 in case 0 gives 10:00:00 two days
                    ' later to 10:00:00 the day after that.
                    StartDate = DateAdd(DateInterval.Minute, -tGraphData(0).tMeasData(0).MeasDateTime.Minute, StartDate)
                    StartDate = DateAdd(DateInterval.Second, -StartDate.Second, StartDate)
                    StartDate = StartDate.AddHours(ScrollBarValue * 24)
                    EndDDate = StartDate.AddHours(24)

                Case 1
                    StartDate = DateAdd(DateInterval.Minute, -tGraphData(0).tMeasData(0).MeasDateTime.Minute, StartDate)
                    StartDate = DateAdd(DateInterval.Second, -StartDate.Second, StartDate)
                    StartDate = StartDate.AddHours(ScrollBarValue * 48)
                    EndDDate = StartDate.AddHours(48)

                Case 2
                    ' Cases 2 and 3 cut the anchor back to midnight, but each scroll step moves
                    ' only one day while the window spans 7 or 35 days, so neighbouring positions
                    ' overlap.
                    StartDate = DateAdd(DateInterval.Hour, -tGraphData(0).tMeasData(0).MeasDateTime.Hour, StartDate)
                    StartDate = DateAdd(DateInterval.Minute, -StartDate.Minute, StartDate)
                    StartDate = DateAdd(DateInterval.Second, -StartDate.Second, StartDate)
                    StartDate = StartDate.AddDays(ScrollBarValue)
                    EndDDate = StartDate.AddDays(7)

                Case 3
                    StartDate = DateAdd(DateInterval.Hour, -tGraphData(0).tMeasData(0).MeasDateTime.Hour, StartDate)
                    StartDate = DateAdd(DateInterval.Minute, -StartDate.Minute, StartDate)
                    StartDate = DateAdd(DateInterval.Second, -StartDate.Second, StartDate)
                    StartDate = StartDate.AddDays(ScrollBarValue)
                    EndDDate = StartDate.AddDays(35)

                Case 4 '20110721
                    ' Cases 4 to 6 snap to the first of the month by formatting and re-parsing the
                    ' date. Each scroll step is one month, and the window spans 3, 6 or 12 months.
                    StartDate = CDate(Format(StartDate, "yyyy/MM/01 00:00:00"))
                    StartDate = StartDate.AddMonths(ScrollBarValue)
                    EndDDate = StartDate.AddMonths(3)

                Case 5
                    StartDate = CDate(Format(StartDate, "yyyy/MM/01 00:00:00"))
                    StartDate = StartDate.AddMonths(ScrollBarValue)
                    EndDDate = StartDate.AddMonths(6)

                Case 6
                    StartDate = CDate(Format(StartDate, "yyyy/MM/01 00:00:00"))
                    StartDate = StartDate.AddMonths(ScrollBarValue)
                    EndDDate = StartDate.AddMonths(12)
            End Select
            ' The before and after neighbours start as new structures, so their numeric fields are
            ' zero until a row fills them.
            Erase tDrawData
            tDrawDataB = New GraphDrawData
            tDrawDataA = New GraphDrawData
            With vasMeas2.ActiveSheet
                ' pt starts at 0, and tDrawData grows by one element for each row inside the
                ' window.
                For dblRow = 0 To .RowCount - 1
                    ' A row whose column 0 text does not match the expected format throws, and
                    ' that abandons the whole redraw.
                    MeasDate = Date.ParseExact(.GetText(dblRow, 0), ChgDateFormatNo(sLang, sArea) & " HH:mm", ci, Globalization.DateTimeStyles.NoCurrentDateDefault)
                    ' Both ends of the window are inclusive.
                    If MeasDate >= StartDate And MeasDate <= EndDDate Then
                        ReDim Preserve tDrawData(pt)
                        tDrawData(pt).dtMeasDate = MeasDate   '測定日時
                        ' Error rows hold "---", and Val("---") is 0, so those rows carry zeros
                        ' into the graph data.
                        tDrawData(pt).iSYS = Format(Val(.GetText(dblRow, 1)), "###0") '収縮期血圧
                        tDrawData(pt).iDIA = Format(Val(.GetText(dblRow, 2)), "###0")   '拡張期血圧
                        tDrawData(pt).iMAP = Format(Val(.GetText(dblRow, 3)), "###0")    '平均血圧
                        tDrawData(pt).iPR = Format(Val(.GetText(dblRow, 4)), "###0")    '脈拍
                        tDrawData(pt).sDP = Format(Val(.GetText(dblRow, 5)), "##0.0")           'DP
                        tDrawData(pt).bExclude = IIf(.GetValue(dblRow, 9) = True Or .GetValue(dblRow, 9) = 1, True, False)           '除外フラグ
                        pt += 1
                    Else
                        '表示期間外れとなるデータも、1件分のグラフ用データとする
                        If .GetValue(dblRow, 9) = False And dblRow > 0 And MeasDate < StartDate Then
                            ' Each qualifying row before the window overwrites tDrawDataB, so it
                            ' ends up holding the last one in sheet order. Row 0 is never used
                            ' here.
                            tDrawDataB.dtMeasDate = MeasDate   '測定日時
                            tDrawDataB.iSYS = Format(Val(.GetText(dblRow, 1)), "###0")  '収縮期血圧
                            tDrawDataB.iDIA = Format(Val(.GetText(dblRow, 2)), "###0")   '拡張期血圧
                            tDrawDataB.iMAP = Format(Val(.GetText(dblRow, 3)), "###0")   '平均血圧
                            tDrawDataB.iPR = Format(Val(.GetText(dblRow, 4)), "###0")    '脈拍
                            tDrawDataB.sDP = Format(Val(.GetText(dblRow, 5)), "##0.0")   'DP
                            tDrawDataB.bExclude = IIf(.GetValue(dblRow, 9) = True Or .GetValue(dblRow, 9) = 1, True, False)           '除外フラグ
                        End If
                        If .GetValue(dblRow, 9) = False And MeasDate >= EndDDate Then
                            ' Only the first qualifying row after the window is kept, because
                            ' later rows are skipped once any of SYS, MAP or DIA is nonzero. A row
                            ' with all three at zero, such as an error row, does not lock the
                            ' slot.
                            If tDrawDataA.iSYS = 0 And tDrawDataA.iMAP = 0 And tDrawDataA.iDIA = 0 Then
                                tDrawDataA.dtMeasDate = MeasDate   '測定日時
                                tDrawDataA.iSYS = Format(Val(.GetText(dblRow, 1)), "###0")  '収縮期血圧
                                tDrawDataA.iDIA = Format(Val(.GetText(dblRow, 2)), "###0")   '拡張期血圧
                                tDrawDataA.iMAP = Format(Val(.GetText(dblRow, 3)), "###0")   '平均血圧
                                tDrawDataA.iPR = Format(Val(.GetText(dblRow, 4)), "###0")    '脈拍
                                tDrawDataA.sDP = Format(Val(.GetText(dblRow, 5)), "##0.0")   'DP
                                tDrawDataA.bExclude = IIf(.GetValue(dblRow, 9) = True Or .GetValue(dblRow, 9) = 1, True, False)           '除外フラグ
                            End If
                        End If
                    End If
                Next dblRow
                '再表示用に選択軸のスパンを保存
            End With
            ' Stores the spans chosen in the axis combos, looked up by each combo's selected
            ' index.
            iSelectSpan(0) = DpTm(cmbX1.SelectedIndex)
            iSelectSpan(1) = BPHi(cmbY1H.SelectedIndex)
            iSelectSpan(2) = BPLo(cmbY1L.SelectedIndex)
            iSelectSpan(3) = DPHi(cmbY2H.SelectedIndex)
            iSelectSpan(4) = DPLo(cmbY2L.SelectedIndex)
            'グラフ座標軸の設定
            Erase tMeasM
            ' The axis settings come from the main record of the first data ID. If the lookup
            ' fails, the message is shown and nothing is drawn.
            If objDB.MeasMain.GetData("WHERE ID = " & CLng(Val(sDataID(0))), tMeasM, lngCnt, sTemp) = False Then
                MsgBox(sTemp, MsgBoxStyle.Critical, rm.GetString("C4"))
                Exit Sub
            End If

            ' When the analysis mode is 0, the partial period is passed as 0 rather than the
            ' stored value.
            Call Graph_Init(StartDate, tMeasM(0).StartAll, tMeasM(0).StartPart, tMeasM(0).PeriodAll, IIf(tMeasM(0).AnalyzeMode = 0, 0, tMeasM(0).PeriodPart))
            Call Graph_Draw(StartDate)
        Catch ex As Exception
            ' Any failure during the redraw only shows a message, and the previous graph state is
            ' not restored.
            MsgBox("frmDspLongTrend:GraphDraw:" & ex.Message, MsgBoxStyle.Exclamation, rm.GetString("C4"))
        End Try
    End Sub
End Class
