' Draws two kinds of chart onto the shared Graphics object gr. The first plots per-index averages
' of SYS, DIA, MAP and PR as markers on one plane, joining SYS, DIA and MAP with lines. The second
' draws a two-panel correlation frame with square grids, tick values and axis labels. Both methods
' read the scale limits in _GraphDrawInfo and the Margin_ fields, so these and gr must be set
' before either is called. DataGraph_AveTrend also rewrites the bEnd flags of _GraphAveData.
' Errors are caught and shown in a message box titled from rm, and pens, fonts and formats are
' disposed in Finally.
Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D

Partial Public Class clsGraphManager

    '-----------------
    'グラフ描画その１（Trend）
    'すべて同じグラフプレーン上に描画する
    '----------------

    'グラフ描画
    Public Sub DataGraph_AveTrend(ByVal iX As Integer, ByVal iY As Integer)
        'iX... Trend 図描画幅
        'iY... Trend 図描画高さ

        Dim i As Integer
        Dim iSYS As Integer
        Dim iDIA As Integer
        ' The _pre values hold the previous pixel position of each series; they start at 0, which
        ' the later "> 0" checks read as no earlier point, so the first point gets a marker but no
        ' line.
        Dim iSYS_pre As Integer
        Dim iDIA_pre As Integer

        Dim iMAP_pre As Integer
        Dim iMAP As Integer
        Dim iPR_pre As Integer
        Dim iPR As Integer


        Dim Wid As Integer
        Dim Hei As Integer
        Dim Xs As Integer
        Dim Xe As Integer
        Dim Ys As Integer
        Dim Ye As Integer

        Dim X2 As Integer
        Dim X2_pre As Integer

        Dim pen_SYS As Pen
        Dim pen_DIA As Pen
        Dim pen_PR As Pen
        Dim pen_MAP As Pen
        Dim pen_SYS_Small As Pen
        Dim pen_DIA_Small As Pen
        Dim pen_MAP_Small As Pen
        Dim pen_PR_Small As Pen

        Dim DX As Integer
        Dim GridX As Integer

        Dim X1_pre As Integer


        pen_SYS = New Pen(Color.Red, 1.0F)
        pen_DIA = New Pen(Color.Blue, 1.0F)
        pen_MAP = New Pen(Color.Green, 1.0F)
        pen_PR = New Pen(Color.DarkOrange, 1.0F)

        '細い線
        pen_DIA_Small = New Pen(Color.Blue, 1.75F)
        pen_MAP_Small = New Pen(Color.Green, 1.75F)


        Try

            ' Plot area inside the margins; all index and value scaling below is relative to Wid
            ' and Hei.
            Wid = iX - (Margin_Left + Margin_Right)
            Hei = iY - Margin_Top - Margin_Bottom

            'グラフ領域始端座標
            Xs = Margin_Left
            ' Ys is the baseline pixel row, because screen Y grows downward; scaled values are
            ' subtracted from it.
            Ys = iY - Margin_Bottom

            '初期化
            For i = 0 To _GraphAveData.Length - 1
                ' Clears flags left by an earlier draw, because only the early exit below sets
                ' them again.
                _GraphAveData(i).bEnd = False
            Next

            ' Half a column, so each point sits in the middle of its column: with Wid 600 and
            ' X1_Max 10 a column is 60 px and DX is 30.
            DX = CInt(Fix(Wid / _GraphDrawInfo.X1_Max / 2)) 'グリッドラインのズレ幅

            For i = 0 To _GraphAveData.Length - 1
                ' Indices run from 0 to X1_Max; the first index past that marks everything from
                ' i-1 onward as ended, X1_Max included, and leaves the method, with Finally still
                ' disposing the pens.
                If i > _GraphDrawInfo.X1_Max Then
                    For j As Integer = i - 1 To _GraphAveData.Length - 1
                        _GraphAveData(j).bEnd = True
                    Next
                    Exit Sub 'イベントの終端 終了
                End If

                ' Indices with no samples are skipped and leave the _pre values untouched, so the
                ' next drawn point is joined straight to the last one across the gap.
                If _GraphAveData(i).iNum > 0 Then
                    ''X座標 -－－－－－－－－－－－－－－－－－－－－－－
                    GridX = CInt(Xs + Fix(Wid / _GraphDrawInfo.X1_Max * i) + DX)
                    '最後の目盛り.....................
                    If i >= _GraphDrawInfo.X1_Max Then
                        'BAR オーバーレイの場合、i = x1Max = End となる場合
                        X2_pre = CInt(Xs + Fix(Wid / _GraphDrawInfo.X1_Max * (i - 0.5)) + DX)
                    End If

                    '■SYSグラフ
                    If _GraphDrawInfo.SelectData(0) = True Then

                        'Y座標
                        iSYS = CInt(Ys - Fix(Hei * ((_GraphAveData(i).iSYS) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))
                        ' Only i = X1_Max gets here, since larger indices exit above. Its GridX
                        ' lies half a column beyond the right edge, so Y is interpolated along the
                        ' segment up to X2_pre. With Wid 600 and X1_Max 10, the previous point
                        ' sits at Xs+570, GridX at Xs+630 and X2_pre at Xs+600, so Y is halfway
                        ' between the two values and the line stops exactly at the right edge.
                        If i >= _GraphDrawInfo.X1_Max Then
                            iSYS = CInt((iSYS - iSYS_pre) / (GridX - X1_pre) * (X2_pre - X1_pre) + iSYS_pre)
                        End If

                        'グラフの描画
                        If i < _GraphDrawInfo.X1_Max Then
                            ' Markers are drawn only for real ticks; the interpolated end point
                            ' gets a line but no marker.
                            gr.FillEllipse(Brushes.Red, GridX - 3, iSYS - 3, 7, 7)
                        End If

                        ' A pixel Y of 0 or less in the previous point also suppresses the joining
                        ' line.
                        If iSYS_pre > 0 Then
                            ' IIf returns Object; Option Strict Off lets it convert to the Integer
                            ' end X, which is X2_pre for the clipped last segment.
                            gr.DrawLine(pen_SYS, X1_pre, iSYS_pre, IIf(i < _GraphDrawInfo.X1_Max, GridX, X2_pre), iSYS)
                        End If
                    End If

                    '■DIAグラフ
                    If _GraphDrawInfo.SelectData(1) = True Then
                        'Y座標
                        iDIA = CInt(Ys - Fix(Hei * ((_GraphAveData(i).iDIA) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))
                        If i >= _GraphDrawInfo.X1_Max Then
                            iDIA = CInt((iDIA - iDIA_pre) / (GridX - X1_pre) * (X2_pre - X1_pre) + iDIA_pre)
                        End If
                        'グラフの描画
                        If i < _GraphDrawInfo.X1_Max Then
                            ' DIA uses a hollow blue circle, so it stays distinguishable from the
                            ' filled SYS marker where the two overlap.
                            gr.DrawEllipse(pen_DIA_Small, GridX - 3, iDIA - 3, 5, 5)
                        End If
                        If iDIA_pre > 0 Then
                            gr.DrawLine(pen_DIA, X1_pre, iDIA_pre, IIf(i < _GraphDrawInfo.X1_Max, GridX, X2_pre), iDIA)
                        End If
                    End If

                    '■MAPグラフ
                    If _GraphDrawInfo.SelectData(2) = True Then
                        'Y座標
                        iMAP = CInt(Ys - Fix(Hei * ((_GraphAveData(i).iMAP) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))
                        If i >= _GraphDrawInfo.X1_Max Then
                            iMAP = CInt((iMAP - iMAP_pre) / (GridX - X1_pre) * (X2_pre - X1_pre) + iMAP_pre)
                        End If
                        'グラフの描画
                        If i < _GraphDrawInfo.X1_Max Then
                            ' MAP uses a hollow green square.
                            gr.DrawRectangle(pen_MAP_Small, GridX - 3, iMAP - 3, 5, 5)
                        End If
                        If iMAP_pre > 0 Then
                            gr.DrawLine(pen_MAP, X1_pre, iMAP_pre, IIf(i < _GraphDrawInfo.X1_Max, GridX, X2_pre), iMAP)
                        End If
                    End If

                    '■PRグラフ
                    If _GraphDrawInfo.SelectData(3) = True Then
                        'Y座標
                        iPR = CInt(Ys - Fix(Hei * ((_GraphAveData(i).iPR) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))
                        'グラフの描画
                        If i < _GraphDrawInfo.X1_Max Then
                            ' PR gets markers only: no connecting line and no end-point
                            ' interpolation, so nothing is drawn for PR at i = X1_Max.
                            gr.FillRectangle(Brushes.DarkOrange, GridX - 3, iPR - 3, 5, 5)
                        End If
                    End If

                    '前回値の保存
                    X1_pre = GridX
                    ' Saved for every drawn index; a series that is not selected keeps 0 here and
                    ' is therefore never joined.
                    iSYS_pre = iSYS
                    iMAP_pre = iMAP
                    iDIA_pre = iDIA
                    iPR_pre = iPR
                End If 'iNum > 0
            Next i

        Catch ex As Exception
            ' Any exception, including the overflow from CInt when X1_Max or the Y range is zero,
            ' ends the drawing here.
            MsgBox("clsGraphManager:DataGraph_Trend:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
        Finally
            ' Runs after the early Exit Sub as well as after normal completion.
            pen_SYS.Dispose()
            pen_DIA.Dispose()
            pen_MAP.Dispose()
            pen_PR.Dispose()
            pen_DIA_Small.Dispose()
            pen_MAP_Small.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Draws only the empty frames of two side-by-side correlation panels: dotted grid, tick
    ''' values, axes and axis names. Panel 0 scales its x axis by X1_Low..X1_Max, panel 1 by
    ''' X2_Low..X2_Max, and both share the Y1 range.
    ''' </summary>
    Private Sub Init_Correlation(ByVal iX As Integer, ByVal iY As Integer)

        '指定グラフ領域の水平線と最大最小数値の表示
        'Corelation 図描画

        'iX... 図描画幅
        'iY... 図描画高さ



        Dim font As Font
        font = New Font("Microsoft Sans Serif", 8.0F)

        Dim pen As Pen
        Dim pen_Bold As Pen
        Dim pen_Light As Pen
        Dim pen_Bold_Light As Pen

        Dim Wid As Integer
        ' Each panel takes half of iX; GraphWid is the drawable width left inside that half.
        Dim GraphWid As Integer
        Dim Hei As Integer

        Dim y_num As Integer
        Dim i As Integer
        Dim j As Integer
        Dim num As Integer
        Dim X1 As Integer
        Dim Y As Integer
        Dim sf As StringFormat
        sf = New StringFormat()

        pen_Bold = New Pen(Color.Black, 1.0F)
        pen = New Pen(Color.Black, 0.5F)
        pen_Light = New Pen(Color.LightGray, 1.0F)
        pen_Bold_Light = New Pen(Color.LightGray, 0.5F)

        Try

            '2段組図
            Wid = CInt(Fix((iX / 2)))
            GraphWid = Wid - Margin_Left - Margin_Right

            Hei = iY - Margin_Top - Margin_Bottom

            '描画領域を正方形にそろえる
            If GraphWid < Hei Then
                ' Both sides shrink to the smaller one so each panel is square, e.g. GraphWid 330
                ' and Hei 300 both become 300.
                Hei = GraphWid
            ElseIf GraphWid > Hei Then
                GraphWid = Hei
            End If

            '-------------------------------------------------------------------------------------------------
            '描画開始
            For i = 0 To 1

                '最大行数 縦座標値
                y_num = 10

                'y方向細線
                pen_Bold_Light.DashStyle = DashStyle.Dot

                ' Far alignment makes each value end at the given X, so y labels sit just left of
                ' the axis.
                sf.Alignment = StringAlignment.Far

                '横細いグリッドの表示
                For j = 0 To y_num - 1
                    ' Ten lines run from the top to one step above the bottom, where the x axis is
                    ' drawn later. Labels count down: with Y1_Low 40 and Y1_Max 240, j = 0 gives
                    ' 240 and j = 9 gives 60, and the bottom 40 is written separately.
                    Y = CInt(Margin_Top + (Hei / y_num) * j)
                    gr.DrawLine(pen_Bold_Light, Margin_Left + Wid * i, Y, Margin_Left + Wid * i + GraphWid, Y) '実際に描く

                    '-----------------------------------------------------------------------------------
                    '縦座標値の表示-
                    gr.DrawString(Format(_GraphDrawInfo.Y1_Low + (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low) / 10 * (y_num - j), "##0"), font, Brushes.Black, Margin_Left + Wid * i - 3, Y - 5, sf)
                Next


                'y方向最小値の表示
                gr.DrawString(Format(_GraphDrawInfo.Y1_Low, "##0"), font, Brushes.Black, Margin_Left + Wid * i - 3, Margin_Top + Hei - 5, sf)


                ''-------------------------------------------------------------------------------------------------
                ''縦グリッドを表示
                num = 10

                ' Centred alignment places x values under their grid lines.
                sf.Alignment = StringAlignment.Center

                '縦細いグリッドの表示
                For j = 1 To num
                    ' j runs from 1 to 10, so the last line falls on the panel's right edge.
                    X1 = CInt(Margin_Left + Wid * i + (GraphWid / num) * j)
                    If i < num Then
                        gr.DrawLine(pen_Bold_Light, X1, Margin_Top, X1, Margin_Top + Hei)
                    End If
                    '-----------------------------------------------------------------------------------
                    '横座標値の表示-
                    ''描画横座標軸の数値
                    If i = 0 Then
                        '「SYS」の表示を行う
                        If j Mod 2 = 0 Then
                            ' Only even j are labelled, giving five values at 20 % steps up to
                            ' X1_Max, at 8 px below the axis.
                            gr.DrawString(Format(_GraphDrawInfo.X1_Low + (_GraphDrawInfo.X1_Max - _GraphDrawInfo.X1_Low) / 10 * (j), "##0"), font, Brushes.Black, X1, Margin_Top + Hei + 8, sf)
                        End If
                    Else
                        '「DIA」の表示を行う
                        If j Mod 2 = 0 Then
                            gr.DrawString(Format(_GraphDrawInfo.X2_Low + (_GraphDrawInfo.X2_Max - _GraphDrawInfo.X2_Low) / 10 * (j), "##0"), font, Brushes.Black, X1, Margin_Top + Hei + 8, sf)
                        End If
                    End If
                Next

                '---------------------------------------------
                'x軸左端の数値
                If i = 0 Then
                    ' The raw Low value is passed as text through implicit conversion, unformatted
                    ' and centred on the y axis.
                    gr.DrawString(_GraphDrawInfo.X1_Low, font, Brushes.Black, Margin_Left + Wid * i, Margin_Top + Hei + 8, sf)
                Else
                    gr.DrawString(_GraphDrawInfo.X2_Low, font, Brushes.Black, Margin_Left + Wid * i, Margin_Top + Hei + 8, sf)
                End If

                'y軸の描画
                gr.DrawLine(pen_Bold, Margin_Left + Wid * i, Margin_Top, Margin_Left + Wid * i, Margin_Top + Hei)

                'x軸の描画
                gr.DrawLine(pen_Bold, Margin_Left + Wid * i, Margin_Top + Hei, Margin_Left + Wid * i + GraphWid, Margin_Top + Hei)


                'y軸ラベルの表示
                gr.DrawString("SYS(mmHg)", font, Brushes.Black, 3 + Wid * i, Margin_Top - 20)

                sf.Alignment = StringAlignment.Center
                'x軸ラベルの表示
                If i = 0 Then
                    ' The x-axis name is centred under the panel's right end, below the tick
                    ' values; both panels carry the same SYS y-axis name.
                    gr.DrawString("DIA(mmHg)", font, Brushes.Black, Margin_Left + Wid * i + GraphWid, Margin_Top + Hei + 23, sf)
                Else
                    gr.DrawString("PULSE(bpm)", font, Brushes.Black, Margin_Left + Wid * i + GraphWid, Margin_Top + Hei + 23, sf)
                End If

            Next i
            '-------------------------------------------------------------------------------------------------

        Catch ex As Exception
            MsgBox("clsGraphManager:Init_Correlation:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
        Finally
            ' Released whether drawing finished or an exception was shown.
            font.Dispose()
            sf.Dispose()
            pen.Dispose()
            pen_Bold.Dispose()
            pen_Light.Dispose()
            pen_Bold_Light.Dispose()
        End Try

    End Sub

End Class
