' Draws a time-based trend graph onto the shared `gr` surface from `_MeasureResult`, and converts
' between cursor or mouse positions and data indices on that same graph. Every method builds the
' same time axis: local midnight of the first sample's day (or of a given start date string), plus
' `Fix(X1_Low)` hours, spanning `X1_Max * 60` minutes across the width between `Margin_Left` and
' `Margin_Right`. `DataGraph_Trend` must draw with a given control size so that
' `Scroll_MovePoint`, `ScrollBarMoveDataPoint` and `GetPointData` can read positions back against
' the `PictureBox` of that size. Those three read the day from `_sStartDate` rather than a
' parameter. In `AveTrend` mode the cursor methods instead use `_GraphAveData` laid out in
' `X1_Max` equal slots.
Imports ADODB
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports System.Drawing.Printing

Partial Public Class clsGraphManager

#Region " Public Methods - グラフ描画関係"
    ''' <summary>
    ''' `iX` and `iY` are the drawing size in pixels. The method makes three separate passes over
    ''' `_MeasureResult`: a SYS/DIA/MAP band or lines, then PR dots, then a DP line. Each pass keeps
    ''' its own previous-point state so that segments join only consecutive drawn samples of that
    ''' pass.
    ''' </summary>
    Public Sub DataGraph_Trend(ByVal iX As Integer, ByVal iY As Integer, Optional ByVal sStartAll As String = "", Optional ByVal nPeriodA As Integer = 0)
        Dim dtStartDate As DateTime
        Dim dtTime As DateTime
        Dim PentagonPen As Pen = New Pen(Color.Blue, 1)
        Dim dtSettingDate1, dtSettingDate2 As DateTime
        Dim nStartX, nPreStartX, nStartY, nPreStartY, nStartYSYS, nPreStartYSYS, nStartYDIA As Integer
        Dim nStartYPR As Integer
        Dim nStartYMAP, nPreStartYMAP As Integer
        Dim nStartYDP, nPreStartYDP As Integer
        Dim nValueX, nValueY As Integer
        Dim lValueX As Long
        Dim nCount As Integer
        Dim TempPoint() As System.Drawing.Point
        Dim nMax12H As Integer
        Dim i As Integer

        Try
            'ｸﾞﾗﾌ上での座標
            nValueX = iX - (Margin_Left + Margin_Right)
            ' `nValueX` and `nValueY` are the plot width and height inside the margins; all
            ' scaling divides by these spans.
            nValueY = iY - Margin_Top - Margin_Bottom

            nStartX = Margin_Left
            ' `nStartY` is the pixel row of the Y axis minimum; values are subtracted from it
            ' because screen Y grows downward.
            nStartY = iY - Margin_Bottom

            If sStartAll = "" Then
                ' Strips the time of day from the first sample, e.g. 14:37:20 becomes 00:00:00 of
                ' the same day, before adding the axis start hours.
                dtStartDate = DateAdd(DateInterval.Hour, 0 - _MeasureResult(0).dtMeasDate.Hour, _MeasureResult(0).dtMeasDate)     '時削除
                dtStartDate = DateAdd(DateInterval.Minute, 0 - dtStartDate.Minute, dtStartDate)  '分削除
                dtStartDate = DateAdd(DateInterval.Second, 0 - dtStartDate.Second, dtStartDate)  '秒削除
                ' `Fix` drops any fraction, so an `X1_Low` of 6.5 moves the axis start to 06:00,
                ' not 06:30.
                dtStartDate = DateAdd(DateInterval.Hour, Fix(_GraphDrawInfo.X1_Low), dtStartDate)  'X軸下限分の時間を加算する
            Else
                dtStartDate = ChgDateFormatToDate(sStartAll, sLang, sArea)
                dtStartDate = DateAdd(DateInterval.Hour, 0 - dtStartDate.Hour, dtStartDate)     '時削除
                dtStartDate = DateAdd(DateInterval.Minute, 0 - dtStartDate.Minute, dtStartDate)  '分削除
                dtStartDate = DateAdd(DateInterval.Second, 0 - dtStartDate.Second, dtStartDate)  '秒削除
                dtStartDate = DateAdd(DateInterval.Hour, Fix(_GraphDrawInfo.X1_Low), dtStartDate)  'X軸下限分の時間を加算する
            End If

            ' The X axis length in minutes, e.g. `X1_Max` 24 gives 1440; every X pixel is computed
            ' as a share of this.
            nMax12H = _GraphDrawInfo.X1_Max * 60                'X軸の上限を分に
            ' `dtSettingDate1` is a lower cut-off: samples earlier than it are not drawn even when
            ' they fall inside the axis range.
            If sStartAll <> "" Then
                dtSettingDate1 = ChgDateFormatToDate(sStartAll, sLang, sArea)
                dtSettingDate2 = DateAdd(DateInterval.Hour, nPeriodA, dtSettingDate1)
            Else
                dtSettingDate1 = _MeasureResult(0).dtMeasDate
                dtSettingDate2 = _MeasureResult(UBound(_MeasureResult)).dtMeasDate
            End If

            'Trend1_H
            For i = 0 To _MeasureResult.Length - 1
                ' `dtTime` holds the last accepted timestamp, so a sample with the same time as
                ' the one before it is skipped. It starts as `Nothing` (`DateTime.MinValue`), so
                ' the first accepted sample always passes.
                If dtTime <> _MeasureResult(i).dtMeasDate Then
                    ' Samples flagged `bExclude` are drawn only while `ExceptionFlag` is set.
                    If _MeasureResult(i).bExclude = False Or _GraphDrawInfo.ExceptionFlag Then
                        dtTime = _MeasureResult(i).dtMeasDate
                        lValueX = DateDiff(DateInterval.Minute, dtStartDate, _MeasureResult(i).dtMeasDate)    '開始時刻からの経過分を算出
                        ' Example: axis start 06:00 and a sample at 09:30 give 210 minutes, which
                        ' is drawn when the axis span is 720.
                        If lValueX >= 0 And lValueX <= nMax12H And dtSettingDate1 <= _MeasureResult(i).dtMeasDate Then    'その経過分がＸ軸の最大値内かつ開始日付内であれば描画
                            ' Multiplies before the integer division so no precision is lost and
                            ' `Long` holds the product; e.g. a width of 600 gives 600*210\720 =
                            ' 175 pixels right of `Margin_Left`.
                            nStartX = Margin_Left + (lValueX * nValueX) \ nMax12H      '１時間当たりの幅を求める
                            ' `SelectData` indices used here: 0 SYS, 1 DIA, 2 MAP; 3 is PR and 4
                            ' is DP in the later passes.
                            If _GraphDrawInfo.SelectData(0) = True Or _GraphDrawInfo.SelectData(1) = True Or _GraphDrawInfo.SelectData(2) = True Then   'SYS,DIA,MAPのいずれかが選択されていれば処理を実行

                                nCount = 0

                                'SYS算出
                                If _GraphDrawInfo.SelectData(0) = True Then
                                    ' Linear mapping onto the primary axis: with `Y1_Low` 40,
                                    ' `Y1_Max` 240, height 400 and SYS 120, the offset is
                                    ' `Fix(400*80/200)` = 160 pixels above `nStartY`. Values
                                    ' outside the axis range are not clamped.
                                    nStartYSYS = nStartY - Fix(nValueY * (_MeasureResult(i).iSYS - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
                                    nCount += 1
                                Else
                                    ' 0 marks an unselected series; the drawing branches below
                                    ' test `<> 0` to decide what to draw.
                                    nStartYSYS = 0
                                End If

                                'DIA算出
                                If _GraphDrawInfo.SelectData(1) = True Then
                                    nStartYDIA = nStartY - Fix(nValueY * (_MeasureResult(i).iDIA - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
                                    nCount += 1
                                Else
                                    nStartYDIA = 0
                                End If

                                'MAP算出
                                If _GraphDrawInfo.SelectData(2) = True Then
                                    nStartYMAP = nStartY - Fix(nValueY * (_MeasureResult(i).iMAP - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
                                    nCount += 1
                                Else
                                    nStartYMAP = 0
                                End If


                                ' `nPreStartX` is 0 until a previous in-range sample has been
                                ' stored, so the first sample draws only the vertical tick in the
                                ' `Else` branch.
                                If nPreStartX > 0 Then  '２サンプル以上ならば描画

                                    Erase TempPoint
                                    ' Four points make a quadrilateral spanning from the previous
                                    ' sample's x to the current x.
                                    ReDim TempPoint(3)

                                    ' With two or more series the area between them is filled.
                                    ' With all three selected, the SYS–MAP and MAP–DIA bands
                                    ' together cover SYS to DIA.
                                    If nCount >= 2 Then 'plot_mode=D_TREND_DRAW_LINE/DIA変動幅(SYS-DIAの変動幅)
                                        ' The upper band's top edge is SYS; it closes back along
                                        ' MAP when MAP is selected, otherwise along DIA.
                                        ' `nPreStartY` carries the previous DIA row.
                                        If nStartYSYS <> 0 Then
                                            TempPoint(0).X = nPreStartX
                                            TempPoint(0).Y = nPreStartYSYS
                                            TempPoint(1).X = nStartX
                                            TempPoint(1).Y = nStartYSYS

                                            If nStartYMAP <> 0 Then
                                                TempPoint(2).X = nStartX
                                                TempPoint(2).Y = nStartYMAP
                                                TempPoint(3).X = nPreStartX
                                                TempPoint(3).Y = nPreStartYMAP
                                            Else
                                                TempPoint(2).X = nStartX
                                                TempPoint(2).Y = nStartYDIA
                                                TempPoint(3).X = nPreStartX
                                                TempPoint(3).Y = nPreStartY
                                            End If

                                            gr.FillPolygon(Brushes.LemonChiffon, TempPoint)
                                            gr.DrawPolygon(PentagonPen, TempPoint)
                                        End If

                                        ' The lower band runs from MAP down to DIA. It is the only
                                        ' band drawn when just MAP and DIA are selected.
                                        If nStartYMAP <> 0 And nStartYDIA <> 0 Then
                                            TempPoint(0).X = nPreStartX
                                            TempPoint(0).Y = nPreStartYMAP
                                            TempPoint(1).X = nStartX
                                            TempPoint(1).Y = nStartYMAP
                                            TempPoint(2).X = nStartX
                                            TempPoint(2).Y = nStartYDIA
                                            TempPoint(3).X = nPreStartX
                                            TempPoint(3).Y = nPreStartY

                                            gr.FillPolygon(Brushes.LemonChiffon, TempPoint)
                                            gr.DrawPolygon(PentagonPen, TempPoint)
                                        End If
                                    Else
                                        ' With a single series selected, only a line segment from
                                        ' the previous point is drawn.
                                        If nStartYSYS <> 0 Then
                                            gr.DrawLine(PentagonPen, nPreStartX, nPreStartYSYS, nStartX, nStartYSYS)
                                        End If

                                        If nStartYMAP <> 0 Then
                                            gr.DrawLine(PentagonPen, nPreStartX, nPreStartYMAP, nStartX, nStartYMAP)
                                        End If

                                        If nStartYDIA <> 0 Then
                                            gr.DrawLine(PentagonPen, nPreStartX, nPreStartY, nStartX, nStartYDIA)
                                        End If
                                    End If
                                Else
                                    ' With no previous point, a vertical tick from SYS to DIA
                                    ' marks a lone first sample, but only when both are selected.
                                    If nStartYSYS <> 0 And nStartYDIA <> 0 Then
                                        gr.DrawLine(PentagonPen, nStartX, nStartYSYS, nStartX, nStartYDIA)
                                    End If
                                End If
                            End If     '最低でも一つは選択されている場合は描画

                            ' Stored for every in-range sample even when no series is selected, so
                            ' the next segment always starts at the last in-range time.
                            nPreStartX = nStartX  'Draw用に前回座標として保持
                            nPreStartYSYS = nStartYSYS
                            nPreStartYMAP = nStartYMAP
                            nPreStartY = nStartYDIA
                        End If
                    End If
                End If
            Next

            '-------------------------------------- PR DRAW
            nPreStartX = 0
            ' Clearing the previous x and the duplicate-time marker makes the PR pass start fresh,
            ' independent of the first pass.
            dtTime = Nothing
            For i = 0 To _MeasureResult.Length - 1
                If dtTime <> _MeasureResult(i).dtMeasDate Then
                    If _MeasureResult(i).bExclude = False Or _GraphDrawInfo.ExceptionFlag Then
                        dtTime = _MeasureResult(i).dtMeasDate
                        lValueX = DateDiff(DateInterval.Minute, dtStartDate, _MeasureResult(i).dtMeasDate)    '開始時刻からの経過分を算出
                        If lValueX >= 0 And lValueX <= nMax12H And dtSettingDate1 <= _MeasureResult(i).dtMeasDate Then    'その経過分がＸ軸の最大値内かつ開始日付内であれば描画
                            nStartX = Margin_Left + (lValueX * nValueX) \ nMax12H      '１時間当たりの幅を求める
                            If _GraphDrawInfo.SelectData(3) = True Then       'PRが選択されていれば処理を実行
                                ' PR is scaled on the same primary Y axis as the pressures.
                                nStartYPR = nStartY - Fix(nValueY * (_MeasureResult(i).iPR - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low))
                                ' PR is drawn as separate 6×6 dots centred on the point, not as a
                                ' connected line.
                                gr.FillEllipse(Brushes.Gold, nStartX - 3, nStartYPR - 3, 6, 6)
                                gr.DrawEllipse(PentagonPen, nStartX - 3, nStartYPR - 3, 6, 6)

                            End If     '選択されている場合は描画

                            nPreStartX = nStartX  'Draw用に前回座標として保持
                            nPreStartY = nStartYPR
                        End If
                    End If
                End If
            Next

            '-------------------------------------- DP DRAW
            nPreStartX = 0
            ' Resets state again so the DP line does not connect to the last PR point.
            dtTime = Nothing
            For i = 0 To _MeasureResult.Length - 1
                If dtTime <> _MeasureResult(i).dtMeasDate Then
                    If _MeasureResult(i).bExclude = False Or _GraphDrawInfo.ExceptionFlag Then
                        dtTime = _MeasureResult(i).dtMeasDate
                        lValueX = DateDiff(DateInterval.Minute, dtStartDate, _MeasureResult(i).dtMeasDate)    '開始時刻からの経過分を算出
                        If lValueX >= 0 And lValueX <= nMax12H And dtSettingDate1 <= _MeasureResult(i).dtMeasDate Then    'その経過分がＸ軸の最大値内かつ開始日付内であれば描画
                            nStartX = Margin_Left + (lValueX * nValueX) \ nMax12H      '１時間当たりの幅を求める
                            If _GraphDrawInfo.SelectData(4) = True Then       '選択されていれば処理を実行
                                ' DP uses the secondary axis `Y2_Low`..`Y2_Max`.
                                nStartYDP = nStartY - Fix(nValueY * (_MeasureResult(i).sDP - _GraphDrawInfo.Y2_Low) / (_GraphDrawInfo.Y2_Max - _GraphDrawInfo.Y2_Low))
                                ' Values above `Y2_Max` are pinned to the top margin; values below
                                ' `Y2_Low` are not clamped.
                                If nStartYDP < Margin_Top Then
                                    nStartYDP = Margin_Top
                                End If

                                If nPreStartX > 0 Then  '２サンプル以上ならば描画
                                    ' Drawn only from the second in-range sample on, joining it to
                                    ' the previous one.
                                    gr.DrawLine(PentagonPen, nStartX, nStartYDP, nPreStartX, nPreStartYDP)
                                End If
                            End If     '選択されている場合は描画

                            ' Updated even when DP is not selected, which only affects pixel
                            ' positions and not what is drawn.
                            nPreStartX = nStartX  'Draw用に前回座標として保持
                            nPreStartYDP = nStartYDP
                        End If
                    End If
                End If
            Next

            Exit Sub
        Catch excep As Exception
            ' Errors are shown in a message box titled by resource "C4" and are not rethrown.
            ' `Finally` disposes the pen on both the normal and the error path, including after
            ' `Exit Sub`.
            MsgBox("clsGraphManager:DataGraph_Trend:" & excep.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
        Finally
            PentagonPen.Dispose()
        End Try
    End Sub
#End Region

#Region " Internal Methods - ポイント選択にて、カーソルが該当するポイントのスクロールバー移動関連 "
    '-------------------------------------------------------------------------------
    '   機能       :指定データポイントにラインカーソルをスクロールバーする
    '   返り値     :データNo, -1-失敗
    '-------------------------------------------------------------------------------
    Friend Function Scroll_MovePoint(ByVal picGraph As System.Windows.Forms.PictureBox, ByRef picLine As System.Windows.Forms.PictureBox, ByVal iDataNo As Integer) As Integer

        ' Places the line cursor `picLine` at the X of sample `iDataNo` using the same mapping as
        ' `DataGraph_Trend`, or at the centre of slot `iDataNo` in `AveTrend` mode. It returns
        ' `iDataNo` when placed, `iDataNo - 1` when the point lies past the axis end (the cursor
        ' stays where it was), and -1 for an index beyond the data, a time before the axis start,
        ' or an exception.
        Dim dStartDate As Date
        Dim lValueX As Long
        Dim iMax12H As Integer
        Dim iValueX As Integer
        Dim iValueY As Integer
        Dim iMargin As Integer
        Dim iStartX As Integer
        Dim iStartY As Integer
        Dim iRet As Integer
        Dim iGrWidth As Integer
        Dim iGrHeight As Integer

        Dim ptLoc As System.Drawing.Point
        Dim ptLinePos As New System.Drawing.Point
        Dim szSize As New System.Drawing.Size

        Try
            iGrWidth = picGraph.Size.Width    'グラフコントロールのサイズを取得
            iGrHeight = picGraph.Size.Height

            iValueX = iGrWidth - (Margin_Left + Margin_Right)
            iValueY = iGrHeight - Margin_Top - Margin_Bottom

            iStartX = Margin_Left
            iStartY = iGrHeight - Margin_Bottom

            '-- 現在のラインカーソルコントロールのサイズを取得、高さをデータ数にあわせる
            szSize.Width = picLine.Size.Width
            ' The cursor's height is set to the plot height and its top to `Margin_Top` below, so
            ' it spans exactly the plot area.
            szSize.Height = iValueY
            picLine.Size = szSize


            If _GraphDrawInfo.DrawMode <> GraphDrawMode.AveTrend Then
                If iDataNo > _MeasureResult.Length - 1 Then
                    Scroll_MovePoint = -1
                    Exit Function
                End If

                iMax12H = _GraphDrawInfo.X1_Max * 60                'X軸の上限を分に
                '-- 開始日付を算出 = 開始時刻より、当日の0時0分0秒をdStartに代入
                If _sStartDate = "" Then
                    dStartDate = DateAdd(DateInterval.Hour, 0 - _MeasureResult(0).dtMeasDate.Hour, _MeasureResult(0).dtMeasDate)
                    dStartDate = DateAdd(DateInterval.Minute, 0 - dStartDate.Minute, dStartDate)
                    dStartDate = DateAdd(DateInterval.Second, 0 - dStartDate.Second, dStartDate)
                    dStartDate = DateAdd(DateInterval.Hour, Fix(_GraphDrawInfo.X1_Low), dStartDate)  'X軸下限分の時間を加算する
                Else
                    dStartDate = ChgDateFormatToDate(_sStartDate, sLang, sArea)
                    dStartDate = DateAdd(DateInterval.Hour, 0 - dStartDate.Hour, dStartDate)
                    dStartDate = DateAdd(DateInterval.Minute, 0 - dStartDate.Minute, dStartDate)
                    dStartDate = DateAdd(DateInterval.Second, 0 - dStartDate.Second, dStartDate)
                    dStartDate = DateAdd(DateInterval.Hour, Fix(_GraphDrawInfo.X1_Low), dStartDate)  'X軸下限分の時間を加算する
                End If

                '-- 開始日付から経過時刻（分）を算出
                lValueX = DateDiff(DateInterval.Minute, dStartDate, _MeasureResult(iDataNo).dtMeasDate)  '開始時刻からの経過分を算出

                ' A sample before the axis start cannot be shown, so the cursor is hidden.
                If lValueX < 0 Then
                    picLine.Visible = False
                    Scroll_MovePoint = -1
                    Exit Function
                End If

                ' Past the axis end the cursor is not moved and the previous index is returned, so
                ' a caller stepping forward stays on the last visible point.
                If iMax12H >= lValueX Then
                    iStartX = Margin_Left + (lValueX * iValueX) \ iMax12H      '１時間当たりの幅を求める
                    ptLoc = picGraph.Location
                    ' `picLine` is placed in its parent's coordinates by offsetting from
                    ' `picGraph.Location`, plus one pixel.
                    ptLinePos.X = ptLoc.X + iStartX + 1
                    ptLoc = picGraph.Location
                    ptLinePos.Y = ptLoc.Y + Margin_Top
                    picLine.Location = ptLinePos
                    picLine.Visible = True
                    iRet = iDataNo
                Else
                    iRet = iDataNo - 1
                End If


            Else
                If iDataNo > _GraphAveData.Length - 1 Then
                    Scroll_MovePoint = -1
                    Exit Function
                End If

                ' Each of the `X1_Max` slots is `iValueX / X1_Max` wide and the cursor goes to its
                ' centre. Example: width 600, `X1_Max` 24 gives slot 25 and `iMargin` `Fix(12.5)`
                ' = 12, so index 3 sits at `Margin_Left` + 75 + 12.
                If iDataNo <= _GraphDrawInfo.X1_Max Then
                    iMargin = Fix(iValueX / _GraphDrawInfo.X1_Max / 2)
                    iStartX = Margin_Left + Fix(iValueX / _GraphDrawInfo.X1_Max * iDataNo) + iMargin

                    ptLoc = picGraph.Location
                    ptLinePos.X = ptLoc.X + iStartX + 1
                    ptLoc = picGraph.Location
                    ptLinePos.Y = ptLoc.Y + Margin_Top
                    picLine.Location = ptLinePos
                    picLine.Visible = True
                    iRet = iDataNo
                Else
                    iRet = iDataNo - 1
                End If
            End If

            Scroll_MovePoint = iRet

            Exit Function
        Catch excep As Exception
            MsgBox("clsGraphManager:Scroll_MovePoint:" & excep.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, rm.GetString("C4"))
            Scroll_MovePoint = -1
        End Try
    End Function

    '-------------------------------------------------------------------------------
    '   機能       :ラインカーソルが移動したことによりラインカーソルに重なったデータポイントのデータNo.を取得する
    '   返り値     :データNo, -1-失敗
    '-------------------------------------------------------------------------------
    Friend Function ScrollBarMoveDataPoint(ByVal picGraph As System.Windows.Forms.PictureBox, ByVal iPointX As Integer, ByVal iPointY As Integer) As Integer

        ' The reverse of `Scroll_MovePoint`: it turns a cursor x into a data index by scanning
        ' sample positions left to right. It returns the index whose interval from the previous
        ' drawn position up to its own position contains the point.
        Dim i As Integer
        Dim iRet As Integer
        Dim dStartDate As Date
        Dim iStartX As Integer
        Dim iMax12H As Integer
        Dim iValueX As Integer
        Dim iMargin As Integer
        Dim lValueX As Long
        Dim iPos(1) As Integer
        Dim sz As System.Drawing.Size
        Dim iGrWidth As Integer

        Try

            '-- ラインカーソルのX座標を（スクロールバー移動座標）に、グラフ描画座標に変換する
            iPointX = iPointX + picGraph.Location.X

            'グラフコントロールのサイズを取得
            sz = picGraph.Size
            iGrWidth = sz.Width

            iValueX = iGrWidth - (Margin_Left + Margin_Right)
            iStartX = Margin_Left
            ' A point left of the plot returns index 0; a point right of it is clamped to the
            ' plot's right edge so the scan still ends on a sample.
            If iStartX > iPointX Then
                ScrollBarMoveDataPoint = 0
                Exit Function
            ElseIf (iStartX + iValueX) < iPointX Then
                iPointX = iStartX + iValueX
            End If

            If _GraphDrawInfo.DrawMode <> GraphDrawMode.AveTrend Then
                iMax12H = _GraphDrawInfo.X1_Max * 60                'X軸の上限を分に

                '-- 開始日付を算出 = 開始時刻より、当日の0時0分0秒をdStartに代入
                If _sStartDate = "" Then
                    dStartDate = DateAdd(DateInterval.Hour, 0 - _MeasureResult(0).dtMeasDate.Hour, _MeasureResult(0).dtMeasDate)
                    dStartDate = DateAdd(DateInterval.Minute, 0 - dStartDate.Minute, dStartDate)
                    dStartDate = DateAdd(DateInterval.Second, 0 - dStartDate.Second, dStartDate)
                    dStartDate = DateAdd(DateInterval.Hour, Fix(_GraphDrawInfo.X1_Low), dStartDate)  'X軸下限分の時間を加算する
                Else
                    dStartDate = ChgDateFormatToDate(_sStartDate, sLang, sArea)
                    dStartDate = DateAdd(DateInterval.Hour, 0 - dStartDate.Hour, dStartDate)
                    dStartDate = DateAdd(DateInterval.Minute, 0 - dStartDate.Minute, dStartDate)
                    dStartDate = DateAdd(DateInterval.Second, 0 - dStartDate.Second, dStartDate)
                    dStartDate = DateAdd(DateInterval.Hour, Fix(_GraphDrawInfo.X1_Low), dStartDate)  'X軸下限分の時間を加算する
                End If

                ' `iPos(1)` is the previous included sample's x (0 at first) and `iPos(0)` the
                ' current one. Example: samples at x 100, 175 and 250 with the point at 200 stop
                ' at the third sample, index 2, because 175 ≤ 200 ≤ 250.
                For i = 0 To _MeasureResult.Length - 1
                    '-- 開始日付から経過時刻（分）を算出
                    lValueX = DateDiff(DateInterval.Minute, dStartDate, _MeasureResult(i).dtMeasDate)  '開始時刻からの経過分を算出

                    If iMax12H >= lValueX Then
                        If _MeasureResult(i).bExclude = False Then
                            iPos(0) = iStartX + (lValueX * iValueX) \ iMax12H  '１時間当たりの幅を求める
                            If iPointX >= iPos(1) And iPointX <= iPos(0) Then
                                iRet = i
                                Exit For
                            End If

                            ' A point beyond every included sample selects the last index. If the
                            ' last sample is excluded and nothing matched, `iRet` stays 0.
                            If i = _MeasureResult.Length - 1 Then
                                iRet = _MeasureResult.Length - 1
                            End If
                        End If
                    Else
                        ' The first sample past the axis end stops the scan and returns the sample
                        ' before it.
                        iRet = i - 1
                        Exit For
                    End If
                    iPos(1) = iPos(0)
                Next

            Else
                iMargin = Fix(iValueX / _GraphDrawInfo.X1_Max / 2)

                For i = 0 To _GraphAveData.Length - 1
                    If i <= _GraphDrawInfo.X1_Max Then
                        ' In `AveTrend` mode only slots with `iNum > 0` can be hit, using the same
                        ' slot-centre formula as `Scroll_MovePoint`.
                        If _GraphAveData(i).iNum > 0 Then
                            iPos(0) = iStartX + Fix(iValueX / _GraphDrawInfo.X1_Max * i) + iMargin

                            If iPointX >= iPos(1) And iPointX <= iPos(0) Then
                                iRet = i
                                Exit For
                            End If

                            If i = _GraphAveData.Length - 1 Then
                                iRet = _GraphAveData.Length - 1
                            End If
                        End If

                    Else
                        ' Indices above `X1_Max` have no slot, so the scan stops on the previous
                        ' index.
                        iRet = i - 1
                        Exit For
                    End If
                    iPos(1) = iPos(0)
                Next
            End If

            ScrollBarMoveDataPoint = iRet

            Exit Function
        Catch excep As Exception
            MsgBox("clsGraphManager:ScrollBarMoveDataPoint:" & excep.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, rm.GetString("C4"))
            ScrollBarMoveDataPoint = -1
        End Try
    End Function

    '-------------------------------------------------------------------------------
    '   機能       :マウスの右クリックにて、該当するポイントのデータを読みとる
    '   返り値     :True-成功, False-失敗
    '-------------------------------------------------------------------------------
    Friend Function GetPointData(ByVal picGraph As System.Windows.Forms.PictureBox, ByVal p As System.Drawing.Point, ByRef bRet As Boolean(), ByRef MeasureResult As GraphDrawData) As Boolean

        ' Finds the first sample at or shortly after the clicked time. It then sets `bRet` flags
        ' for each series whose value lies within about ±2.5% of the clicked height. `bRet` must
        ' be supplied with at least five elements and its flags are only ever set, never cleared.
        Dim i As Integer
        Dim dStartDate As Date
        Dim iMax12H As Integer
        Dim iValueX As Integer
        Dim iValueY As Integer
        Dim iStartX As Integer
        Dim iStartY As Integer
        Dim lValueX As Long
        Dim HiTime As Date
        Dim LoTime As Date
        Dim RefTime As Date
        Dim iGrWidth As Integer
        Dim iGrHeight As Integer
        Dim iSysHighLimit As Integer
        Dim iMapHighLimit As Integer
        Dim iDiaHighLimit As Integer
        Dim iPrHighLimit As Integer
        Dim sDpHighLimit As Single
        Dim iSysLowLimit As Integer
        Dim iMapLowLimit As Integer
        Dim iDiaLowLimit As Integer
        Dim iPrLowLimit As Integer
        Dim sDpLowLimit As Single
        Dim tPerX As Single

        Try
            If _MeasureResult Is Nothing Then
                Return False
            End If

            'グラフコントロールのサイズを取得
            iGrWidth = picGraph.Size.Width
            iGrHeight = picGraph.Size.Height

            iValueX = iGrWidth - Margin_Left - Margin_Right
            iValueY = iGrHeight - Margin_Top - Margin_Bottom

            iStartX = Margin_Left
            iStartY = iGrHeight - Margin_Bottom

            p.X = p.X - Margin_Left            'X軸描画開始座標
            ' `p` is turned into plot-relative coordinates with Y measured upward from the bottom
            ' of the plot, matching the value scale.
            p.Y = iValueY - (p.Y - Margin_Top)   'Y軸描画開始座標

            iMax12H = _GraphDrawInfo.X1_Max * 60                'X軸の上限を分に

            '-- 開始日付を算出 = 開始時刻より、当日の0時0分0秒をdStartに代入
            If _sStartDate = "" Then
                dStartDate = DateAdd(DateInterval.Hour, 0 - _MeasureResult(0).dtMeasDate.Hour, _MeasureResult(0).dtMeasDate)
                dStartDate = DateAdd(DateInterval.Minute, 0 - dStartDate.Minute, dStartDate)
                dStartDate = DateAdd(DateInterval.Second, 0 - dStartDate.Second, dStartDate)
                dStartDate = DateAdd(DateInterval.Hour, Fix(_GraphDrawInfo.X1_Low), dStartDate)  'X軸下限分の時間を加算する
            Else

                dStartDate = ChgDateFormatToDate(_sStartDate, sLang, sArea)

                dStartDate = DateAdd(DateInterval.Hour, 0 - dStartDate.Hour, dStartDate)
                dStartDate = DateAdd(DateInterval.Minute, 0 - dStartDate.Minute, dStartDate)
                dStartDate = DateAdd(DateInterval.Second, 0 - dStartDate.Second, dStartDate)
                dStartDate = DateAdd(DateInterval.Hour, Fix(_GraphDrawInfo.X1_Low), dStartDate)  'X軸下限分の時間を加算する
            End If

            ' Minutes from the axis start at the clicked x, e.g. half the width with `X1_Max` 24
            ' gives 720; the `Double` is rounded into the `Long`.
            lValueX = (iMax12H * (p.X / iValueX))

            ' The time tolerance is a fraction of `lValueX`, not a fixed number of minutes: at 720
            ' minutes with `X1_Max` 24, `tPerX` 0.00625 gives 4.5 minutes. Any `X1_Max` other than
            ' 12, 24 or 48 leaves `tPerX` at 0, so `HiTime` equals `RefTime`.
            Select Case _GraphDrawInfo.X1_Max
                Case 12
                    tPerX = 0.0125
                Case 24
                    tPerX = 0.00625
                Case 48
                    tPerX = 0.003125
            End Select

            LoTime = DateAdd(DateInterval.Minute, lValueX * (1 - tPerX), dStartDate)
            HiTime = DateAdd(DateInterval.Minute, lValueX * (1 + tPerX), dStartDate)
            RefTime = DateAdd(DateInterval.Minute, lValueX, dStartDate)
            For i = LBound(_MeasureResult) To UBound(_MeasureResult)
                ' Because `RefTime` is not earlier than `LoTime` when `lValueX` ≥ 0, the match
                ' window runs from `RefTime` to `HiTime`. The first sample in array order wins,
                ' whatever its `bExclude` flag.
                If (_MeasureResult(i).dtMeasDate >= RefTime) And (_MeasureResult(i).dtMeasDate >= LoTime) And (_MeasureResult(i).dtMeasDate <= HiTime) Then
                    ' The "High" limits are lower bounds (×0.975) and the "Low" limits upper
                    ' bounds (×1.025). Example: `Y1` 40–240 with the click halfway up gives 140,
                    ' so the bounds are 136.5 and 143.5, rounded to the integers 136 and 144.
                    iSysHighLimit = (_GraphDrawInfo.Y1_Low + (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low) * (p.Y / iValueY)) * 0.975
                    iMapHighLimit = (_GraphDrawInfo.Y1_Low + (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low) * (p.Y / iValueY)) * 0.975
                    iDiaHighLimit = (_GraphDrawInfo.Y1_Low + (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low) * (p.Y / iValueY)) * 0.975
                    iPrHighLimit = (_GraphDrawInfo.Y1_Low + (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low) * (p.Y / iValueY)) * 0.975
                    ' DP is measured against the secondary axis and kept as `Single`, so its
                    ' bounds are not rounded.
                    sDpHighLimit = (_GraphDrawInfo.Y2_Low + (_GraphDrawInfo.Y2_Max - _GraphDrawInfo.Y2_Low) * (p.Y / iValueY)) * 0.975
                    iSysLowLimit = (_GraphDrawInfo.Y1_Low + (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low) * (p.Y / iValueY)) * 1.025
                    iMapLowLimit = (_GraphDrawInfo.Y1_Low + (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low) * (p.Y / iValueY)) * 1.025
                    iDiaLowLimit = (_GraphDrawInfo.Y1_Low + (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low) * (p.Y / iValueY)) * 1.025
                    iPrLowLimit = (_GraphDrawInfo.Y1_Low + (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low) * (p.Y / iValueY)) * 1.025
                    sDpLowLimit = (_GraphDrawInfo.Y2_Low + (_GraphDrawInfo.Y2_Max - _GraphDrawInfo.Y2_Low) * (p.Y / iValueY)) * 1.025

                    ' `bRet` order is 0 SYS, 1 MAP, 2 DIA, 3 PR, 4 DP, which differs from the
                    ' `SelectData` order where 1 is DIA and 2 is MAP.
                    If (iSysHighLimit <= _MeasureResult(i).iSYS) And (_MeasureResult(i).iSYS <= iSysLowLimit) Then
                        bRet(0) = True
                    End If
                    If (iMapHighLimit <= _MeasureResult(i).iMAP) And (_MeasureResult(i).iMAP <= iMapLowLimit) Then
                        bRet(1) = True
                    End If
                    If (iDiaHighLimit <= _MeasureResult(i).iDIA) And (_MeasureResult(i).iDIA <= iDiaLowLimit) Then
                        bRet(2) = True
                    End If
                    If (iPrHighLimit <= _MeasureResult(i).iPR) And (_MeasureResult(i).iPR <= iPrLowLimit) Then
                        bRet(3) = True
                    End If
                    If (sDpHighLimit <= _MeasureResult(i).sDP) And (_MeasureResult(i).sDP <= sDpLowLimit) Then
                        bRet(4) = True
                    End If

                    ' Hands the matched record back through the `ByRef` parameter; with no match
                    ' the caller's value is left unchanged.
                    MeasureResult = _MeasureResult(i)

                    Exit For
                End If
            Next

            ' Returns True even when no sample matched; the caller must look at `bRet` to see
            ' whether anything was found.
            Return True
        Catch excep As Exception
            MsgBox("clsGraphManager:GetPointData:" & excep.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, rm.GetString("C4"))
            Return False
        End Try
    End Function
#End Region

End Class
