' Draws the fixed frame of the hourly-averages blood pressure chart onto the shared gr surface,
' using the margin fields and the axis ranges held in _GraphDrawInfo. When both a rise time and a
' bed time are given, three minute-by-minute scans over the hour range run. The first shades each
' bed-to-rise span before the grid is drawn, so the grid stays visible on top. The other two draw
' thin limit lines taken from HBISetting over bed-to-rise and rise-to-bed spans after the outline.
' The dotted grid, axis labels, outline, titles and legend follow, and any error goes to a message
' box while the Finally block releases every pen, font and format.
Imports System.Drawing.Drawing2D

Partial Public Class clsGraphManager

    ''' <summary>
    ''' Paints the chart background for a plot area of iX by iY pixels. Shading and limit lines
    ''' appear only when both time strings are non-empty. Hour and Minute convert each string to a
    ''' time, so one that does not convert raises an error that the Catch block reports.
    ''' </summary>
    Private Sub Init_AveTrend(ByVal iX As Integer, ByVal iY As Integer, Optional ByVal sRiseTime As String = "", Optional ByVal sBedTime As String = "")
        Dim fnt As Font = New Font("Microsoft Sans Serif", 8)
        Dim sf As StringFormat = New StringFormat()
        Dim sf2 As StringFormat = New StringFormat()
        Dim sf3 As StringFormat = New StringFormat()
        Dim p As Pen
        Dim p2 As Pen
        Dim p3 As Pen
        Dim p4 As Pen
        Dim p5 As Pen
        Dim p6 As Pen
        Dim p7 As Pen
        Dim p8 As Pen
        Dim p9 As Pen
        Dim myRec As Rectangle
        Dim ii As Integer
        Dim iDay As Integer
        Dim iStart As Integer
        Dim iEnd As Integer
        Dim start_X As Integer
        Dim end_X As Integer
        Dim GraphWidth As Integer
        Dim GraphHeight As Integer
        Dim bFellPoint As Boolean
        Dim iRisePoint As Integer

        ' p draws the solid outline, p3 the thin limit lines and p4 the dotted grid; p2, p5 and
        ' p6, with the thicker p8 and p9, draw the legend samples.
        p = New Pen(Color.Black, 1)
        p3 = New Pen(Color.Black, 0.5)
        p4 = New Pen(Color.DarkGray, 0.5)
        p2 = New Pen(Color.Red, 1)
        p5 = New Pen(Color.Blue, 1)
        p6 = New Pen(Color.Green, 1)
        p7 = New Pen(Color.Orange, 1)

        iRisePoint = -1
        p8 = New Pen(Color.Blue, 1.75)
        p9 = New Pen(Color.Green, 1.75)

        Try
            sf.Alignment = StringAlignment.Center
            sf2.Alignment = StringAlignment.Far
            sf3.Alignment = StringAlignment.Near

            ' GraphWidth and GraphHeight are the plot area inside the margins; every x and y below
            ' is a share of them, offset by Margin_Left or Margin_Top.
            GraphWidth = iX - (Margin_Left + Margin_Right)
            GraphHeight = iY - (Margin_Top + Margin_Bottom)

            If sRiseTime <> "" And sBedTime <> "" Then
                start_X = -1
                end_X = -1

                ' The scan runs one minute at a time from the whole hour at X1_Low to X1_Low +
                ' X1_Max. With X1_Low 8 and X1_Max 24, ii goes from 480 to 1920, and Int(ii / 60)
                ' Mod 24 turns each minute back into a clock hour past midnight.
                iStart = Int(_GraphDrawInfo.X1_Low) * 60
                iEnd = Int(_GraphDrawInfo.X1_Low + _GraphDrawInfo.X1_Max) * 60
                For ii = iStart To iEnd

                    ' Runs only until the first bed or rise match: a rise met first means the
                    ' chart starts inside a bed-to-rise span, so the area from the left margin to
                    ' that rise is shaded. This test comes before the bed and rise checks below,
                    ' so it still sees bFellPoint as False in the same minute.
                    If bFellPoint = False And (Int(ii / 60) Mod 24 = Hour(sRiseTime) And ii Mod 60 = Minute(sRiseTime)) Then
                        myRec.X = Margin_Left
                        myRec.Y = Margin_Top
                        ' Width is the hours since X1_Low as a share of X1_Max; the Double result
                        ' is rounded into the Integer Rectangle field.
                        myRec.Width = ((ii / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * GraphWidth
                        myRec.Height = GraphHeight

                        gr.FillRectangle(Brushes.AntiqueWhite, myRec)
                        bFellPoint = True
                    End If

                    ' A bed match opens a span and a rise match closes it; either one marks the
                    ' first event as seen, so the leading fill above cannot run again.
                    If Int(ii / 60) Mod 24 = Hour(sBedTime) And ii Mod 60 = Minute(sBedTime) Then
                        start_X = ii
                        If bFellPoint = False Then
                            bFellPoint = True
                        End If
                    End If

                    If Int(ii / 60) Mod 24 = Hour(sRiseTime) And ii Mod 60 = Minute(sRiseTime) Then
                        end_X = ii
                        If bFellPoint = False Then
                            bFellPoint = True
                        End If
                    End If

                    ' With X1_Low 8, X1_Max 24, bed 22:00 and rise 07:00, start_X is 1320 and
                    ' end_X 1860, giving x at 14/24 and width 9/24 of GraphWidth. A rise seen
                    ' before its bed leaves end_X below start_X, so nothing is drawn until a later
                    ' rise overwrites end_X.
                    If start_X <> -1 And end_X <> -1 And start_X < end_X Then
                        myRec.X = Margin_Left + ((start_X / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * GraphWidth
                        myRec.Y = Margin_Top
                        myRec.Width = ((end_X - start_X) / 60) / _GraphDrawInfo.X1_Max * GraphWidth
                        myRec.Height = GraphHeight

                        gr.FillRectangle(Brushes.AntiqueWhite, myRec)

                        start_X = -1
                        end_X = -1
                    End If
                Next

                ' A bed with no rise after it inside the window is shaded to the right edge,
                ' measured from start_X / 60 up to X1_Low + X1_Max hours.
                If start_X <> -1 Then
                    myRec.X = Margin_Left + ((start_X / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * GraphWidth
                    myRec.Y = Margin_Top
                    myRec.Width = ((_GraphDrawInfo.X1_Low + _GraphDrawInfo.X1_Max - start_X / 60)) / _GraphDrawInfo.X1_Max * GraphWidth
                    myRec.Height = GraphHeight

                    gr.FillRectangle(Brushes.AntiqueWhite, myRec)

                    start_X = -1
                    end_X = -1
                End If

                ' Reset so the second scan starts from the same state as the first.
                bFellPoint = False

                start_X = -1 : end_X = -1
            End If

            ' Y축
            Dim dgy As Integer = 10
            Dim vYPos As Integer
            p4.DashStyle = DashStyle.Dot
            ' Ten dotted lines from the top edge downward; ii 0 is the top border itself, which
            ' the solid outline below never draws.
            For ii = 0 To dgy - 1
                vYPos = Margin_Top + ((iY - (Margin_Top + Margin_Bottom)) / dgy) * ii
                gr.DrawLine(p4, Margin_Left, vYPos, iX - Margin_Right, vYPos) 'Y축 눈금선

                ' Labels count down from Y1_Max: row ii shows Y1_Low + (Y1_Max - Y1_Low) / 10 *
                ' (10 - ii), so a range of 0 to 250 reads 250, 225 and on down to 25. The literal
                ' 10 matches dgy, and sf2 right-aligns each label just left of the axis. The loop
                ' stops at ii 9, so the Y1_Low label is drawn after it.
                gr.DrawString(Format(_GraphDrawInfo.Y1_Low + (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low) / 10 * (dgy - ii), "##0"), fnt, Brushes.Black, Margin_Left - 3, vYPos - 5, sf2)
            Next
            '맨 하단
            gr.DrawString(Format(_GraphDrawInfo.Y1_Low, "##0"), fnt, Brushes.Black, Margin_Left - 3, iY - Margin_Bottom - 5, sf2)

            ' X 축
            Dim dgx As Integer = _GraphDrawInfo.X1_Max
            ' dgx is X1_Max as an Integer, one column per hour; if it is 0 the loop does not run
            ' and no hour labels appear.
            Dim vXPos As Integer
            For ii = 1 To dgx
                vXPos = Margin_Left + ((iX - (Margin_Right + Margin_Left)) / dgx) * ii
                ' ii equal to dgx falls on the right border, which is drawn solid below, so only
                ' inner lines are dotted.
                If ii < dgx Then
                    gr.DrawLine(p4, vXPos, Margin_Top, vXPos, iY - Margin_Bottom)
                End If

                ' Each label is the hour at that line, wrapped to the clock: X1_Low 8 with ii 17
                ' gives 25, which becomes 1.
                iDay = CInt(_GraphDrawInfo.X1_Low + ii)

                If iDay >= 24 Then iDay = iDay - (24 * (iDay \ 24))

                gr.DrawString(CType(iDay, String), fnt, Brushes.Black, vXPos, iY - Margin_Bottom + 10, sf)
            Next
            '맨 처음
            gr.DrawString(CStr(_GraphDrawInfo.X1_Low), fnt, Brushes.Black, Margin_Left, iY - Margin_Bottom + 10, sf)

            ' 외곽 
            gr.DrawLine(p, Margin_Left, Margin_Top, Margin_Left, iY - Margin_Bottom)                      'y축 선
            gr.DrawLine(p, Margin_Left, iY - Margin_Bottom, iX - Margin_Right, iY - Margin_Bottom)         'x축 선
            gr.DrawLine(p, iX - Margin_Right, Margin_Top, iX - Margin_Right, iY - Margin_Bottom) '오른쪽 선

            ' The second pass repeats the first scan, but instead of shading it draws the
            ' HBISetting(2) and HBISetting(3) limits as thin lines across each bed-to-rise span.
            If sRiseTime <> "" And sBedTime <> "" Then
                start_X = -1 : end_X = -1

                iStart = Int(_GraphDrawInfo.X1_Low) * 60
                iEnd = Int(_GraphDrawInfo.X1_Low + _GraphDrawInfo.X1_Max) * 60
                For ii = iStart To iEnd

                    If bFellPoint = False And (Int(ii / 60) Mod 24 = Hour(sRiseTime) And ii Mod 60 = Minute(sRiseTime)) Then
                        myRec.X = Margin_Left
                        myRec.Y = Margin_Top
                        myRec.Width = ((ii / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * GraphWidth

                        ' Every limit line maps a value v as Margin_Top + GraphHeight -
                        ' Fix(GraphHeight * (v - Y1_Low) / (Y1_Max - Y1_Low)). With GraphHeight
                        ' 300, range 0 to 250 and v 135, the line sits 162 pixels above the
                        ' bottom, at Margin_Top + 138.
                        vYPos = Margin_Top + (GraphHeight - Fix((GraphHeight) * ((_GraphDrawInfo.HBISetting(2)) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))

                        'UPPER
                        gr.DrawLine(p3, myRec.X, vYPos, myRec.X + myRec.Width, vYPos)

                        vYPos = Margin_Top + (GraphHeight - Fix((GraphHeight) * ((_GraphDrawInfo.HBISetting(3)) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))

                        'LOWER
                        gr.DrawLine(p3, myRec.X, vYPos, myRec.X + myRec.Width, vYPos)

                        bFellPoint = True
                    End If

                    If Int(ii / 60) Mod 24 = Hour(sBedTime) And ii Mod 60 = Minute(sBedTime) Then
                        start_X = ii
                        If bFellPoint = False Then
                            bFellPoint = True
                        End If
                    End If

                    If Int(ii / 60) Mod 24 = Hour(sRiseTime) And ii Mod 60 = Minute(sRiseTime) Then
                        end_X = ii
                        If bFellPoint = False Then
                            bFellPoint = True
                        End If
                    End If

                    If start_X <> -1 And end_X <> -1 And start_X < end_X Then
                        myRec.X = Margin_Left + ((start_X / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * GraphWidth
                        myRec.Y = Margin_Top
                        myRec.Width = ((end_X - start_X) / 60) / _GraphDrawInfo.X1_Max * GraphWidth
                        vYPos = Margin_Top + (GraphHeight - Fix((GraphHeight) * ((_GraphDrawInfo.HBISetting(2)) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))

                        'UPPER
                        gr.DrawLine(p3, myRec.X, vYPos, myRec.X + myRec.Width, vYPos)

                        vYPos = Margin_Top + (GraphHeight - Fix((GraphHeight) * ((_GraphDrawInfo.HBISetting(3)) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))

                        'LOWER
                        gr.DrawLine(p3, myRec.X, vYPos, myRec.X + myRec.Width, vYPos)

                        start_X = -1
                        end_X = -1
                    End If
                Next

                ' A bed with no later rise carries these limit lines to the right edge, as the
                ' first pass did for the shading.
                If start_X <> -1 Then
                    myRec.X = Margin_Left + ((start_X / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * GraphWidth
                    myRec.Y = Margin_Top
                    myRec.Width = ((_GraphDrawInfo.X1_Low + _GraphDrawInfo.X1_Max - start_X / 60)) / _GraphDrawInfo.X1_Max * GraphWidth

                    vYPos = Margin_Top + (GraphHeight - Fix((GraphHeight) * ((_GraphDrawInfo.HBISetting(2)) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))

                    'UPPER
                    gr.DrawLine(p3, myRec.X, vYPos, myRec.X + myRec.Width, vYPos)

                    vYPos = Margin_Top + (GraphHeight - Fix((GraphHeight) * ((_GraphDrawInfo.HBISetting(3)) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))

                    'LOWER
                    gr.DrawLine(p3, myRec.X, vYPos, myRec.X + myRec.Width, vYPos)

                    start_X = -1
                    end_X = -1
                End If

                ' Cleared again because the third scan relies on the same first-event flag.
                bFellPoint = False

                start_X = -1 : end_X = -1

                'sleeping time display

                iStart = Int(_GraphDrawInfo.X1_Low) * 60
                iEnd = Int(_GraphDrawInfo.X1_Low + _GraphDrawInfo.X1_Max) * 60
                ' The third pass swaps the roles: a rise opens a span and a bed closes it, so
                ' rise-to-bed spans get the HBISetting(0) and HBISetting(1) limits.
                For ii = iStart To iEnd

                    ' A bed met before any rise means the chart starts inside a rise-to-bed span,
                    ' so those limits run from the left margin to that bed. end_X then stays set,
                    ' and the next rise leaves it below start_X, so no pair forms until the
                    ' following bed.
                    If bFellPoint = False And (Int(ii / 60) Mod 24 = Hour(sBedTime) And ii Mod 60 = Minute(sBedTime)) Then
                        myRec.X = Margin_Left
                        myRec.Y = Margin_Top
                        myRec.Width = ((ii / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * GraphWidth

                        vYPos = Margin_Top + (GraphHeight - Fix((GraphHeight) * ((_GraphDrawInfo.HBISetting(0)) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))

                        'UPPER
                        gr.DrawLine(p3, myRec.X, vYPos, myRec.X + myRec.Width, vYPos)

                        vYPos = Margin_Top + (GraphHeight - Fix((GraphHeight) * ((_GraphDrawInfo.HBISetting(1)) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))

                        'LOWER
                        gr.DrawLine(p3, myRec.X, vYPos, myRec.X + myRec.Width, vYPos)

                        bFellPoint = True
                    End If

                    If Int(ii / 60) Mod 24 = Hour(sRiseTime) And ii Mod 60 = Minute(sRiseTime) Then
                        start_X = ii
                        If bFellPoint = False Then
                            bFellPoint = True
                        End If
                    End If

                    If Int(ii / 60) Mod 24 = Hour(sBedTime) And ii Mod 60 = Minute(sBedTime) Then
                        end_X = ii
                        If bFellPoint = False Then
                            bFellPoint = True
                        End If
                    End If

                    If start_X <> -1 And end_X <> -1 And start_X < end_X Then
                        myRec.X = Margin_Left + ((start_X / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * GraphWidth
                        myRec.Y = Margin_Top
                        myRec.Width = ((end_X - start_X) / 60) / _GraphDrawInfo.X1_Max * GraphWidth
                        vYPos = Margin_Top + (GraphHeight - Fix((GraphHeight) * ((_GraphDrawInfo.HBISetting(0)) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))

                        'UPPER
                        gr.DrawLine(p3, myRec.X, vYPos, myRec.X + myRec.Width, vYPos)

                        vYPos = Margin_Top + (GraphHeight - Fix((GraphHeight) * ((_GraphDrawInfo.HBISetting(1)) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))

                        'LOWER
                        gr.DrawLine(p3, myRec.X, vYPos, myRec.X + myRec.Width, vYPos)

                        start_X = -1
                        end_X = -1
                    End If
                Next

                ' After the scan, the leftover state tells what the right edge falls in: a rise
                ' with no later bed carries the HBISetting(0) and (1) lines to the edge.
                If end_X = -1 And start_X <> -1 Then
                    myRec.X = Margin_Left + ((start_X / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * GraphWidth
                    myRec.Y = Margin_Top
                    myRec.Width = ((_GraphDrawInfo.X1_Low + _GraphDrawInfo.X1_Max - start_X / 60)) / _GraphDrawInfo.X1_Max * GraphWidth

                    vYPos = Margin_Top + (GraphHeight - Fix((GraphHeight) * ((_GraphDrawInfo.HBISetting(0)) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))

                    'UPPER
                    gr.DrawLine(p3, myRec.X, vYPos, myRec.X + myRec.Width, vYPos)

                    vYPos = Margin_Top + (GraphHeight - Fix((GraphHeight) * ((_GraphDrawInfo.HBISetting(1)) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))

                    'LOWER
                    gr.DrawLine(p3, myRec.X, vYPos, myRec.X + myRec.Width, vYPos)

                    start_X = -1
                    end_X = -1
                End If

                ' A bed with no rise after the last completed pair puts the edge inside a
                ' bed-to-rise span, so the HBISetting(2) and (3) lines run from that bed to the
                ' edge.
                If end_X <> -1 And start_X = -1 Then
                    myRec.X = Margin_Left + ((end_X / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * GraphWidth
                    myRec.Y = Margin_Top
                    myRec.Width = ((_GraphDrawInfo.X1_Low + _GraphDrawInfo.X1_Max - end_X / 60)) / _GraphDrawInfo.X1_Max * GraphWidth

                    vYPos = Margin_Top + (GraphHeight - Fix((GraphHeight) * ((_GraphDrawInfo.HBISetting(2)) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))

                    'UPPER
                    gr.DrawLine(p3, myRec.X, vYPos, myRec.X + myRec.Width, vYPos)

                    vYPos = Margin_Top + (GraphHeight - Fix((GraphHeight) * ((_GraphDrawInfo.HBISetting(3)) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))

                    'LOWER
                    gr.DrawLine(p3, myRec.X, vYPos, myRec.X + myRec.Width, vYPos)

                    start_X = -1
                    end_X = -1
                End If

                ' Both are set but unpaired, so the later event decides. If end_X is below
                ' start_X, the rise came last; otherwise the bed did. This branch also covers
                ' equal bed and rise times, which both match in the same minute.
                If end_X <> -1 And start_X <> -1 Then
                    If end_X < start_X Then 'X2 < X1
                        myRec.X = Margin_Left + ((start_X / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * GraphWidth
                        myRec.Y = Margin_Top
                        myRec.Width = ((_GraphDrawInfo.X1_Low + _GraphDrawInfo.X1_Max - start_X / 60)) / _GraphDrawInfo.X1_Max * GraphWidth
                        vYPos = Margin_Top + (GraphHeight - Fix((GraphHeight) * ((_GraphDrawInfo.HBISetting(0)) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))

                        'UPPER
                        gr.DrawLine(p3, myRec.X, vYPos, myRec.X + myRec.Width, vYPos)

                        vYPos = Margin_Top + (GraphHeight - Fix((GraphHeight) * ((_GraphDrawInfo.HBISetting(1)) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))

                        'LOWER
                        gr.DrawLine(p3, myRec.X, vYPos, myRec.X + myRec.Width, vYPos)
                    Else
                        myRec.X = Margin_Left + ((end_X / 60) - _GraphDrawInfo.X1_Low) / _GraphDrawInfo.X1_Max * GraphWidth
                        myRec.Y = Margin_Top
                        myRec.Width = ((_GraphDrawInfo.X1_Low + _GraphDrawInfo.X1_Max - end_X / 60)) / _GraphDrawInfo.X1_Max * GraphWidth
                        vYPos = Margin_Top + (GraphHeight - Fix((GraphHeight) * ((_GraphDrawInfo.HBISetting(2)) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))

                        'UPPER
                        gr.DrawLine(p3, myRec.X, vYPos, myRec.X + myRec.Width, vYPos)

                        vYPos = Margin_Top + (GraphHeight - Fix((GraphHeight) * ((_GraphDrawInfo.HBISetting(3)) - _GraphDrawInfo.Y1_Low) / (_GraphDrawInfo.Y1_Max - _GraphDrawInfo.Y1_Low)))

                        'LOWER
                        gr.DrawLine(p3, myRec.X, vYPos, myRec.X + myRec.Width, vYPos)
                    End If

                    start_X = -1
                    end_X = -1
                End If
            End If

            ' The title is centered on the full width with sf. The unit captions sit at the
            ' top-left corner, and "(h)" sits just past the right border beside the hour labels.
            gr.DrawString("ABP Hourly Averages", fnt, Brushes.Black, Fix(iX / 2), 5, sf)
            gr.DrawString("BP(mmHg)", fnt, Brushes.Black, 3, 5)
            gr.DrawString("PULSE(bpm)", fnt, Brushes.Black, 3, 18)
            gr.DrawString("(h)", fnt, Brushes.Black, iX - Margin_Right + 8, iY - Margin_Bottom + 10)
            ' The legend text is one centered string whose spacing lines its words up with samples
            ' placed at fixed offsets from iX \ 2. Changing either the spacing or the offsets
            ' moves them apart.
            gr.DrawString("Sys          Dia          Map          Pul", fnt, Brushes.Black, Fix(iX / 2), iY - Margin_Bottom + 30, sf)

            ' Line samples span -110 to -90, -60 to -40 and -10 to 10 around the center, in the
            ' Sys, Dia and Map colors; Pul gets only a marker.
            gr.DrawLine(p2, iX \ 2 - 110, iY - Margin_Bottom + 40, iX \ 2 - 90, iY - Margin_Bottom + 40)
            gr.DrawLine(p5, iX \ 2 - 60, iY - Margin_Bottom + 40, iX \ 2 - 40, iY - Margin_Bottom + 40)
            gr.DrawLine(p6, iX \ 2 - 10, iY - Margin_Bottom + 40, iX \ 2 + 10, iY - Margin_Bottom + 40)

            ' Markers sit near the middle of each sample: a filled red circle, a blue ring, a
            ' green square outline, and a filled dark orange square at +55 for pulse.
            gr.FillEllipse(Brushes.Red, iX \ 2 - 100 - 2, iY - Margin_Bottom + 37, 7, 7)
            gr.DrawEllipse(p8, iX \ 2 - 50 - 2, iY - Margin_Bottom + 37, 6, 6)
            gr.DrawRectangle(p9, iX \ 2 - 2, iY - Margin_Bottom + 37, 6, 6)
            gr.FillRectangle(Brushes.DarkOrange, iX \ 2 + 55 - 2, iY - Margin_Bottom + 37, 5, 5)
        Catch ex As Exception
            ' Any drawing or time-conversion error is shown in a message box titled with
            ' rm.GetString("C4"), and the rest of the frame is skipped.
            MsgBox("clsGraphManager:Init_AveTrend:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
        Finally
            ' All of these objects are created before the Try, so each one exists here and is
            ' released whether or not drawing failed.
            fnt.Dispose()
            sf.Dispose()
            sf2.Dispose()
            sf3.Dispose()
            p.Dispose()
            p2.Dispose()
            p3.Dispose()
            p4.Dispose()
            p5.Dispose()
            p6.Dispose()
            p7.Dispose()
            p8.Dispose()
            p9.Dispose()
        End Try
    End Sub

End Class
