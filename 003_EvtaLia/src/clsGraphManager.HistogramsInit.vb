' Draws the empty frames of five histogram panels through gr, sized from a drawing area of iX by
' iY. The top row splits the width into thirds for SYSTOLIC, DIASTOLIC and MAP, and a second row
' half the height lower holds PULSE and DOUBLE PRODUCT. Each panel gets a title, six dotted
' horizontal grid lines with value labels, five vertical grid lines labelled from the X1 range of
' _GraphDrawInfo, a left and bottom axis, and unit captions. Value labels use the Y1 range, except
' DOUBLE PRODUCT, which uses Y2 with one decimal. One StringFormat is shared by all text, so each
' label takes whatever alignment was set last, and every font, pen and the format are disposed in
' Finally.
Option Strict Off
Option Explicit On


Partial Public Class clsGraphManager


    '/***
    '/* 関数名	:Init_Histgrams.()
    '/* 機能		:ヒストグラム（NO_PAGE_PAGEFORMAT)
    '/* 引数		:in iX, iY ...描画領域の幅と高さ
    '/* 作成[更新]:2011/xx/xx
    '/***

    Private Sub Init_Histgrams(ByVal iX As Integer, ByVal iY As Integer)

        ' vMarginX and vMarginY are the step from one panel's origin to the next, while vScaleX
        ' and vScaleY are the axis lengths left inside a panel after its margins.
        Dim vMarginX As Integer
        Dim vMarginY As Integer
        Dim vScaleX As Integer
        Dim vScaleY As Integer
        Dim vMaxScaleX As Integer
        Dim vMaxScaleY As Integer

        Dim myFontTitle As New System.Drawing.Font("Microsoft Sans Serif", 9)
        Dim myFontScale As New System.Drawing.Font("Microsoft Sans Serif", 8)

        Dim penBlack As Pen
        Dim penBlack05 As Pen
        Dim penGray As Pen
        Dim penGray05 As Pen

        Dim strTitle As String
        Dim i As Integer

        Dim vStrF As Integer
        Dim vStrS As Integer
        Dim vStrP As System.Drawing.StringFormat
        Dim vStrP2 As System.Drawing.StringFormat

        vStrP = New StringFormat

        penBlack = New Pen(Color.Black, 1)
        penBlack05 = New Pen(Color.Black, 0.5)
        penGray = New Pen(Color.LightGray, 1)
        penGray05 = New Pen(Color.LightGray, 0.5)

        Try
            '２段目のマージンを自動的に作成する
            vMarginX = Fix(iX / 3)
            ' With iX 900 the step is 300, so the top panels start at Margin_Left, Margin_Left+300
            ' and Margin_Left+600. The second row starts half the height lower.
            vMarginY = Fix(iY / 2)

            'スケールの表示範囲を決める
            vScaleX = Fix(iX / 3) - (Margin_Left + Margin_Right)
            ' The axis length is one panel's share minus both margins; iY 600 with Margin_Top plus
            ' Margin_Bottom of 80 gives vScaleY 220.
            vScaleY = Fix(iY / 2) - (Margin_Top + Margin_Bottom)

            '文字揃えを決める
            vStrP.Alignment = StringAlignment.Center

            For i = 0 To 2

                If i = 0 Then
                    strTitle = "SYSTOLIC"
                ElseIf i = 1 Then
                    strTitle = "DIASTOLIC"
                ElseIf i = 2 Then
                    strTitle = "MAP"
                End If
                ' The title is centred over the middle of the panel's X axis, 30 pixels above the
                ' plot. Alignment is Center here on every pass because it is reset to Center
                ' before each title is drawn.
                gr.DrawString(strTitle, myFontTitle, Brushes.Black, Margin_Left + vMarginX * i + (Fix(vScaleX / 2)), Margin_Top - 30, vStrP)

                'グラフの縦方向の罫線を引く
                vMaxScaleY = 6
                Dim s3 As Integer
                ' Setting Dot on the shared pen makes every grid line dotted.
                penGray05.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
                vStrP.Alignment = StringAlignment.Far

                For s3 = 0 To (vMaxScaleY - 1)

                    ' Option Strict Off lets the Double from / round into the Integer vStrF. With
                    ' Margin_Top 40 and vScaleY 220, s3 1 gives 76.67, stored as 77. Lines run
                    ' from the top (s3 0) and stop one step above the bottom axis.
                    vStrF = Margin_Top + (vScaleY / vMaxScaleY * s3)

                    gr.DrawLine(penGray05, Margin_Left + vMarginX * i, vStrF, Margin_Left + vMarginX * i + vScaleX, vStrF)
                    ' Labels count down from the top: s3 0 prints Y1_Max, and each following line
                    ' is one sixth of the range lower. With Y1_Low 0 and Y1_Max 300 they read 300,
                    ' 250 … 50. Far alignment right-justifies them 3 pixels left of the axis.
                    gr.DrawString(Format(_GraphDrawInfo.Y1_Low + ((_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low) / vMaxScaleY * (vMaxScaleY - s3)), "##0"),
                                  myFontScale, Brushes.Black, Margin_Left + vMarginX * i - 3, vStrF - 5, vStrP)

                Next

                '最低を表す縦軸ラベル
                gr.DrawString(Format(_GraphDrawInfo.Y1_Low, "##0"), myFontScale, Brushes.Black, Margin_Left + vMarginX * i - 3, Margin_Top + vScaleY - 5, vStrP)

                'グラフの横方向の罫線を引く
                vMaxScaleX = 5
                Dim s1 As Integer
                vStrP.Alignment = StringAlignment.Center

                For s1 = 1 To vMaxScaleX

                    ' X positions step across the axis in fifths, so s1 5 lands on its right end.
                    ' The left end is labelled separately after the loop.
                    vStrS = Margin_Left + vMarginX * i + (vScaleX / vMaxScaleX * s1)

                    If i < vMaxScaleX Then
                        gr.DrawLine(penGray05, vStrS, Margin_Top, vStrS, Margin_Top + vScaleY)
                    End If

                    ' Labels step from X1_Low in five equal parts of the X span. With X1_Low 10 and
                    ' X1_Max 60, they read 20 to 60.
                    gr.DrawString(Format(_GraphDrawInfo.X1_Low + ((_GraphDrawInfo.X1_Max - _GraphDrawInfo.X1_Low) / vMaxScaleX) * (s1), "##0"),
                                  myFontScale, Brushes.Black, vStrS, Margin_Top + vScaleY + 8, vStrP)
                Next

                '最低を表す横軸ラベル
                gr.DrawString(_GraphDrawInfo.X1_Low, myFontScale, Brushes.Black, Margin_Left + vMarginX * i, Margin_Top + vScaleY + 8, vStrP)


                '外枠を描く
                gr.DrawLine(penBlack, Margin_Left + vMarginX * i, Margin_Top, Margin_Left + vMarginX * i, Margin_Top + vScaleY)
                ' Only the left and bottom axes are drawn solid, over the dotted grid.
                gr.DrawLine(penBlack, Margin_Left + vMarginX * i, Margin_Top + vScaleY, Margin_Left + vMarginX * i + vScaleX, (Margin_Top + vScaleY))

                '単位を表示
                gr.DrawString("mmHg", myFontScale, Brushes.Black, 0 + 3 + (vMarginX * i), Margin_Top - 20)

                '単位：左右逆にする　横軸ラベルを揃えなおし
                vStrP.Alignment = StringAlignment.Center

                ' The % caption sits centred under the right end of the X axis, below the tick
                ' labels.
                gr.DrawString("%", myFontScale, Brushes.Black, Margin_Left + vMarginX * i + vScaleX, Margin_Top + vScaleY + 23, vStrP)

            Next i

            '2段目

            For i = 0 To 1

                ' The second row repeats the top-row layout with every Y coordinate shifted down
                ' by vMarginY.
                If i = 0 Then
                    strTitle = "PULSE"
                ElseIf i = 1 Then
                    strTitle = "DOUBLE PRODUCT"
                End If
                gr.DrawString(strTitle, myFontTitle, Brushes.Black, Margin_Left + vMarginX * i + (Fix(vScaleX / 2)), Margin_Top + vMarginY - 30, vStrP)

                'グラフの縦方向の罫線を引く
                vMaxScaleY = 6
                Dim s3 As Integer
                penGray05.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
                vStrP.Alignment = StringAlignment.Far

                For s3 = 0 To (vMaxScaleY - 1)

                    vStrF = Margin_Top + vMarginY + (vScaleY / vMaxScaleY * s3)

                    gr.DrawLine(penGray05, Margin_Left + vMarginX * i, vStrF, Margin_Left + vMarginX * i + vScaleX, vStrF)

                    ' PULSE reuses the Y1 range and whole-number format. DOUBLE PRODUCT uses Y2
                    ' with one decimal, so Y2_Low 0 and Y2_Max 30 print 30.0, 25.0 … 5.0.
                    If i = 0 Then
                        gr.DrawString(Format(_GraphDrawInfo.Y1_Low + ((_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low) / vMaxScaleY * (vMaxScaleY - s3)), "##0"),
                                  myFontScale, Brushes.Black, Margin_Left + vMarginX * i - 3, vStrF - 5, vStrP)
                    Else

                        gr.DrawString(Format(_GraphDrawInfo.Y2_Low + ((_GraphDrawInfo.Y2_Max - _GraphDrawInfo.Y2_Low) / vMaxScaleY * (vMaxScaleY - s3)), "#0.0"),
                                  myFontScale, Brushes.Black, Margin_Left + vMarginX * i - 3, vStrF - 5, vStrP)
                    End If
                Next

                '最低を表す縦軸ラベル
                If i = 0 Then
                    gr.DrawString(Format(_GraphDrawInfo.Y1_Low, "##0"), myFontScale, Brushes.Black, Margin_Left + vMarginX * i - 3, Margin_Top + vMarginY + vScaleY - 5, vStrP)
                Else
                    ' The bottom label keeps the same range and format as that panel's grid
                    ' labels.
                    gr.DrawString(Format(_GraphDrawInfo.Y2_Low, "#0.0"), myFontScale, Brushes.Black, Margin_Left + vMarginX * i - 3, Margin_Top + vMarginY + vScaleY - 5, vStrP)
                End If

                'グラフの横方向の罫線を引く
                vMaxScaleX = 5
                Dim s1 As Integer
                vStrP.Alignment = StringAlignment.Center

                For s1 = 1 To vMaxScaleX

                    vStrS = Margin_Left + vMarginX * i + (vScaleX / vMaxScaleX * s1)

                    If i < vMaxScaleX Then
                        gr.DrawLine(penGray05, vStrS, Margin_Top + vMarginY, vStrS, Margin_Top + vMarginY + vScaleY)
                    End If

                    gr.DrawString(Format(_GraphDrawInfo.X1_Low + ((_GraphDrawInfo.X1_Max - _GraphDrawInfo.X1_Low) / vMaxScaleX) * (s1), "##0"),
                                  myFontScale, Brushes.Black, vStrS, Margin_Top + vMarginY + vScaleY + 8, vStrP)
                Next

                '最低を表す横軸ラベル
                gr.DrawString(_GraphDrawInfo.X1_Low, myFontScale, Brushes.Black, Margin_Left + vMarginX * i, Margin_Top + vMarginY + vScaleY + 8, vStrP)


                '外枠を描く
                gr.DrawLine(penBlack, Margin_Left + vMarginX * i, Margin_Top + vMarginY, Margin_Left + vMarginX * i, Margin_Top + vMarginY + vScaleY)
                gr.DrawLine(penBlack, Margin_Left + vMarginX * i, Margin_Top + vMarginY + vScaleY, Margin_Left + vMarginX * i + vScaleX, Margin_Top + vMarginY + vScaleY)

                '単位を表示
                If i = 0 Then
                    gr.DrawString("bpm", myFontScale, Brushes.Black, 0 + 3 + (vMarginX * i), Margin_Top + vMarginY - 20)
                Else
                    ' X1000 is the unit caption for the DOUBLE PRODUCT panel.
                    gr.DrawString("X1000", myFontScale, Brushes.Black, 0 + 3 + (vMarginX * i), Margin_Top + vMarginY - 20)

                End If

                '単位：左右逆にする　横軸ラベルを揃えなおし
                vStrP.Alignment = StringAlignment.Center

                gr.DrawString("%", myFontScale, Brushes.Black, Margin_Left + vMarginX * i + vScaleX, Margin_Top + vMarginY + vScaleY + 23, vStrP)


            Next i
        Catch ex As Exception

            ' 16 is MsgBoxStyle.Critical. The error only raises a message box and the method
            ' returns normally, so whatever was drawn before the failure remains.
            MsgBox("clsGraphManager:Init_Histgrams:" & ex.Message, 16, rm.GetString("C4"))
        Finally
            ' Runs on both success and failure.
            myFontTitle.Dispose()
            myFontScale.Dispose()
            penBlack.Dispose()
            penBlack05.Dispose()
            penGray.Dispose()
            penGray05.Dispose()
            vStrP.Dispose()
        End Try
    End Sub

End Class
