' Draws the fixed background of a two-panel chart onto the class's gr surface: an upper panel
' titled HYPERBARIC AREA and a lower one titled HYPOBARIC AREA. Both panels share an hour axis
' that starts at X1_Low and spans X1_Max hours, and a value axis running from Y1_Low to Y1_Max,
' all read from _GraphDrawInfo. When both a rise time and a bedtime are given, three
' minute-by-minute scans of the window run in order: the first shades each bedtime-to-rise
' interval, the second draws short threshold lines at HBISetting 2, 3, 6 and 7 across those
' intervals, and the third draws lines at 0, 1, 4 and 5 across the rise-to-bedtime intervals. The
' scans share the Rice flag and the xRice/xNil markers, which are reset between scans. Grid, axes,
' threshold labels and legend text are drawn between and after the scans. Any exception is shown
' in a message box, and the fonts, pens and string format are disposed in Finally.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports ADODB
Partial Public Class clsGraphManager

    ''' <summary>
    ''' iX and iY are the drawing size in pixels. The margins and gr come from the class. Only the
    ''' hour and minute of each time string are used, after parsing with CDate. If either string is
    ''' empty, the sleep shading and all threshold lines are skipped, and only the grid, labels and
    ''' legend are drawn.
    ''' </summary>
    Private Sub Init_HBI(ByVal iX As Integer, ByVal iY As Integer, Optional ByVal sRiseTime As String = "", Optional ByVal sBedTime As String = "")
        Dim TF As Font = New Font("Microsoft Sans Serif", 9)
        Dim TF1 As Font = New Font("Microsoft Sans Serif", 8)
        Dim hh As Integer
        Dim i, iHalfHeight, iPlotWidth As Integer
        Dim j, k, ii As Integer
        Dim ixt, ixt1 As Integer
        Dim Rec As Rectangle
        Dim Rice As Boolean
        Dim SF As StringFormat = New StringFormat
        ' PenD draws the solid panel frame, PenC the thin threshold lines, and PenCW the dotted
        ' grid once its DashStyle is set inside the panel loop.
        Dim PenD As Pen = New Pen(Color.Black, 1)
        Dim PenC As Pen = New Pen(Color.Black, 0.5)
        Dim PenDW As Pen = New Pen(Color.LightGray, 1)
        Dim PenCW As Pen = New Pen(Color.LightGray, 0.5)
        ' xRice and xNil hold the minute counts where the current interval opens and closes. -1
        ' means not yet seen.
        Dim xRice, xNil As Integer
        xNil = -1
        Try
            ' iHalfHeight is half the drawing height and is the vertical offset of the lower
            ' panel. iPlotWidth is the plot width and ii the plot height of one panel. With iX
            ' 800, iY 600 and margins of 60/120/40/40 (left/right/top/bottom), the values are
            ' iHalfHeight 300, iPlotWidth 620 and ii 220.
            iHalfHeight = Fix(iY / 2)
            iPlotWidth = iX - (Margin_Left + Margin_Right)
            ii = Fix(iY / 2) - (Margin_Top + Margin_Bottom)

            ' VB's And does not short-circuit here or in the scan conditions, so every CDate call
            ' runs on every iteration. An unparseable time string throws on the first minute and
            ' ends up in the Catch.
            If sRiseTime <> "" And sBedTime <> "" Then
                xRice = -1
                xNil = -1
                ' hh counts minutes across the whole window, including both ends. With X1_Low 6
                ' and X1_Max 24 it runs from 360 to 1800, which is 1441 steps. Int(hh / 60) Mod 24
                ' turns minute 1500 into hour 1, so times after midnight still match.
                For hh = Int(Me._GraphDrawInfo.X1_Low) * 60 To Int(Me._GraphDrawInfo.X1_Low + Me._GraphDrawInfo.X1_Max) * 60
                    ' A rise time met before any bedtime means the sleep period began before the
                    ' chart's left edge, so the band runs from the left edge up to the rise time.
                    ' Rice becomes True at the first bedtime or rise time found, so this band is
                    ' drawn at most once. With X1_Low 6, X1_Max 24, rise 07:00 and iPlotWidth 620, the
                    ' band is (7 - 6) / 24 * 620, about 26 px wide.
                    If Not Rice And Int(hh / 60) Mod 24 = Hour(CDate(sRiseTime)) And hh Mod 60 = Minute(CDate(sRiseTime)) Then
                        Rec.X = Margin_Left
                        Rec.Y = Margin_Top
                        Rec.Width = CInt((hh / 60 - Me._GraphDrawInfo.X1_Low) / Me._GraphDrawInfo.X1_Max * iPlotWidth)
                        Rec.Height = ii
                        Me.gr.FillRectangle(Brushes.AntiqueWhite, Rec)
                        Rec.Y = Margin_Top + iHalfHeight
                        Me.gr.FillRectangle(Brushes.AntiqueWhite, Rec)
                        Rice = True
                    End If
                    ' A bedtime opens an interval. It overwrites any earlier bedtime that was
                    ' never closed.
                    If Int(hh / 60) Mod 24 = Hour(CDate(sBedTime)) And hh Mod 60 = Minute(CDate(sBedTime)) Then
                        xRice = hh
                        If Not Rice Then
                            Rice = True
                        End If
                    End If
                    ' The bedtime check runs before this one. If both times are equal, xRice
                    ' equals xNil, the test xRice < xNil fails, and nothing is shaded.
                    If Int(hh / 60) Mod 24 = Hour(CDate(sRiseTime)) And hh Mod 60 = Minute(CDate(sRiseTime)) Then
                        xNil = hh
                        If Not Rice Then
                            Rice = True
                        End If
                    End If
                    ' With bedtime 01:00, rise 07:00, X1_Low 0, X1_Max 24, Margin_Left 60 and
                    ' iPlotWidth 620: xRice is 60 and xNil is 420, so X = 60 + 1/24*620, about 86,
                    ' and Width = 6/24*620 = 155. A rise met before any bedtime leaves xNil set
                    ' with xRice at -1, so nothing is drawn until the next pair is in order.
                    If xRice <> -1 And xNil <> -1 And xRice < xNil Then
                        Rec.X = CInt(Margin_Left + (xRice / 60 - Me._GraphDrawInfo.X1_Low) / Me._GraphDrawInfo.X1_Max * iPlotWidth)
                        Rec.Y = Margin_Top
                        Rec.Width = (xNil - xRice) / 60 / Me._GraphDrawInfo.X1_Max * iPlotWidth
                        Rec.Height = ii
                        Me.gr.FillRectangle(Brushes.AntiqueWhite, Rec)
                        Rec.Y = Margin_Top + iHalfHeight
                        Me.gr.FillRectangle(Brushes.AntiqueWhite, Rec)

                        ' Resetting both markers lets a later bedtime/rise pair inside a window
                        ' longer than a day form its own band.
                        xRice = -1
                        xNil = -1

                    End If
                Next
                ' A bedtime with no later rise time inside the window is shaded to the right edge.
                ' With bedtime 23:00 and X1_Low 6, X1_Max 24, xRice is 1380, so the band covers
                ' (30 - 23) / 24 of iPlotWidth.
                If xRice <> -1 Then
                    Rec.X = CInt(Margin_Left + (xRice / 60 - Me._GraphDrawInfo.X1_Low) / Me._GraphDrawInfo.X1_Max * iPlotWidth)
                    Rec.Y = Margin_Top
                    Rec.Width = CInt((Me._GraphDrawInfo.X1_Low + Me._GraphDrawInfo.X1_Max - (xRice / 60)) / Me._GraphDrawInfo.X1_Max * iPlotWidth)
                    Rec.Height = ii
                    Me.gr.FillRectangle(Brushes.AntiqueWhite, Rec)
                    Rec.Y = Margin_Top + iHalfHeight
                    Me.gr.FillRectangle(Brushes.AntiqueWhite, Rec)
                    xRice = -1
                    xNil = -1
                End If
                ' Rice must be False again so the next scan can detect its own leading segment at
                ' the left edge.
                Rice = False
                xRice = -1
                xNil = -1
            End If

            ' j is 0 for the upper panel and 1 for the lower. Every y coordinate in the loop adds
            ' iHalfHeight * j, so the two panels are drawn identically.
            For j = 0 To 1
                ' hh is reused here as the number of grid divisions, not as a minute count.
                hh = 10
                PenCW.DashStyle = Drawing2D.DashStyle.Dot
                SF.Alignment = StringAlignment.Far
                For i = 0 To hh - 1
                    ' With ii 220, the rows are 22 px apart. Row 0 is the top of the panel and is
                    ' labelled Y1_Max. With Y1_Low 0 and Y1_Max 200, the labels run 200, 180, and
                    ' so on down to 20. They are right-aligned 3 px left of the axis because of
                    ' the Far alignment.
                    ixt = Margin_Top + iHalfHeight * j + ii / hh * i
                    gr.DrawLine(PenCW, Margin_Left, ixt, Margin_Left + iPlotWidth, ixt)
                    gr.DrawString(Format(Me._GraphDrawInfo.Y1_Low + (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low) / 10 * (hh - i), "##0"), TF, System.Drawing.Brushes.Black, Margin_Left - 3, ixt - 7, SF)
                Next

                ' The loop stops at row 9, so the Y1_Low label at the panel bottom is drawn
                ' separately. It needs no dotted line because the bottom frame line covers it.
                gr.DrawString(Format(Me._GraphDrawInfo.Y1_Low, "##0"), TF, System.Drawing.Brushes.Black, Margin_Left - 3, Margin_Top + ii + iHalfHeight * j - 7, SF)

                ' i is reused as the number of hour columns, with X1_Max rounded by CInt.
                i = CInt(Me._GraphDrawInfo.X1_Max)

                SF.Alignment = StringAlignment.Center
                For hh = 1 To i
                    ' With iPlotWidth 620 and 24 columns, each hour is about 25.83 px wide. The
                    ' Integer assignment rounds each position.
                    ixt1 = Margin_Left + iPlotWidth / i * hh
                    ' The last column is skipped because the right frame line is drawn at that x.
                    If hh < i Then
                        gr.DrawLine(PenCW, ixt1, Margin_Top + iHalfHeight * j, ixt1, Margin_Top + iHalfHeight * j + ii)
                    End If
                    k = CInt(Me._GraphDrawInfo.X1_Low + hh)
                    If k >= 24 Then
                        k = k - 24 * (k \ 24)
                    End If
                    gr.DrawString(CStr(k), TF, System.Drawing.Brushes.Black, ixt1, Margin_Top + iHalfHeight * j + ii + 8, SF)
                Next

                ' The left-edge label is X1_Low as it stands. It is not wrapped, and CStr shows
                ' any fraction.
                gr.DrawString(CStr(Me._GraphDrawInfo.X1_Low), TF, System.Drawing.Brushes.Black, Margin_Left, Margin_Top + iHalfHeight * j + ii + 8, SF)

                ' These labels sit near the top of each panel at iHalfHeight * j, measured without
                ' Margin_Top.
                gr.DrawString("BP(mmHg)", TF, System.Drawing.Brushes.Black, 3, iHalfHeight * j + 5)
                gr.DrawString("PULSE(bpm)", TF, System.Drawing.Brushes.Black, 3, iHalfHeight * j + 18)


                ' The hour unit is placed below the right end of each panel's axis, 15 px under
                ' the hour labels.
                gr.DrawString("(h)", TF, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 8, Margin_Top + iHalfHeight * j + ii + 23)

                ' The frame has a left side, a bottom and a right side, with no top line. It is
                ' drawn after the dotted grid, so the solid lines lie on top.
                gr.DrawLine(PenD, Margin_Left, Margin_Top + iHalfHeight * j, Margin_Left, Margin_Top + ii + iHalfHeight * j)
                gr.DrawLine(PenD, Margin_Left, Margin_Top + ii + iHalfHeight * j, Margin_Left + iPlotWidth, Margin_Top + ii + iHalfHeight * j)
                gr.DrawLine(PenD, Margin_Left + iPlotWidth, Margin_Top + iHalfHeight * j, Margin_Left + iPlotWidth, Margin_Top + ii + iHalfHeight * j)
            Next
            SF.Alignment = StringAlignment.Far
            ' Values map to y as Margin_Top + ii - Fix(ii * (v - Y1_Low) / (Y1_Max - Y1_Low)).
            ' With ii 220, Y1 from 0 to 200, Margin_Top 40 and v 135: Fix(148.5) = 148, so y is
            ' 112 and the text sits at 105. Settings 0 and 1 are right-aligned at +25, and
            ' settings 2 and 3 at +45, giving two label columns.
            ixt = CInt(Margin_Top + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(0) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
            gr.DrawString(Me._GraphDrawInfo.HBISetting(0).ToString, TF, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 25, ixt - 7, SF)
            ixt = CInt(Margin_Top + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(1) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
            gr.DrawString(Me._GraphDrawInfo.HBISetting(1).ToString, TF, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 25, ixt - 7, SF)
            ixt = CInt(Margin_Top + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(2) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
            gr.DrawString(Me._GraphDrawInfo.HBISetting(2).ToString, TF, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 45, ixt - 7, SF)
            ixt = CInt(Margin_Top + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(3) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
            gr.DrawString(Me._GraphDrawInfo.HBISetting(3).ToString, TF, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 45, ixt - 7, SF)

            ' The lower panel uses the same mapping shifted down by iHalfHeight, with day values 4 and 5
            ' and night values 6 and 7.
            ixt = CInt(Margin_Top + iHalfHeight + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(4) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))

            gr.DrawString(Me._GraphDrawInfo.HBISetting(4).ToString, TF, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 25, ixt - 7, SF)
            ixt = CInt(Margin_Top + iHalfHeight + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(5) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))

            gr.DrawString(Me._GraphDrawInfo.HBISetting(5).ToString, TF, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 25, ixt - 7, SF)
            ixt = CInt(Margin_Top + iHalfHeight + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(6) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))

            gr.DrawString(Me._GraphDrawInfo.HBISetting(6).ToString, TF, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 45, ixt - 7, SF)
            ixt = CInt((Margin_Top + iHalfHeight + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(7) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low))))
            gr.DrawString(Me._GraphDrawInfo.HBISetting(7).ToString, TF, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 45, ixt - 7, SF)

            ' This scan pairs times exactly as the shading scan does, but instead of filling it
            ' draws horizontal PenC lines at settings 2 and 3 in the upper panel and 6 and 7 in
            ' the lower panel. Rec only carries X and Width here; its Y and Height are not used by
            ' the lines.
            If sRiseTime <> "" And sBedTime <> "" Then
                xRice = -1
                xNil = -1
                For hh = Int(Me._GraphDrawInfo.X1_Low) * 60 To Int(Me._GraphDrawInfo.X1_Low + Me._GraphDrawInfo.X1_Max) * 60
                    ' A rise time met before any bedtime draws the lines from the left edge up to
                    ' that rise time, as the shading does.
                    If Not Rice And Int(hh / 60) Mod 24 = Hour(CDate(sRiseTime)) And hh Mod 60 = Minute(CDate(sRiseTime)) Then
                        Rec.X = Margin_Left
                        Rec.Y = Margin_Top
                        Rec.Width = CInt((hh / 60 - Me._GraphDrawInfo.X1_Low) / Me._GraphDrawInfo.X1_Max * iPlotWidth)
                        ixt = CInt(Margin_Top + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(2) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
                        Me.gr.DrawLine(PenC, Rec.X, ixt, Rec.X + Rec.Width, ixt)
                        ixt = CInt(Margin_Top + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(3) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
                        Me.gr.DrawLine(PenC, Rec.X, ixt, Rec.X + Rec.Width, ixt)
                        ixt = CInt(Margin_Top + iHalfHeight + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(6) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
                        Me.gr.DrawLine(PenC, Rec.X, ixt, Rec.X + Rec.Width, ixt)
                        ixt = CInt(Margin_Top + iHalfHeight + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(7) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
                        Me.gr.DrawLine(PenC, Rec.X, ixt, Rec.X + Rec.Width, ixt)

                        Rice = True
                    End If
                    If Int(hh / 60) Mod 24 = Hour(CDate(sBedTime)) And hh Mod 60 = Minute(CDate(sBedTime)) Then
                        xRice = hh
                        If Not Rice Then
                            Rice = True
                        End If
                    End If
                    If Int(hh / 60) Mod 24 = Hour(CDate(sRiseTime)) And hh Mod 60 = Minute(CDate(sRiseTime)) Then
                        xNil = hh
                        If Not Rice Then
                            Rice = True
                        End If
                    End If
                    ' Lines span exactly the x range of the matching shaded band, from the bedtime
                    ' minute to the rise minute.
                    If xRice <> -1 And xNil <> -1 And xRice < xNil Then
                        Rec.X = CInt(Margin_Left + (xRice / 60 - Me._GraphDrawInfo.X1_Low) / Me._GraphDrawInfo.X1_Max * iPlotWidth)
                        Rec.Y = Margin_Top
                        Rec.Width = (xNil - xRice) / 60 / Me._GraphDrawInfo.X1_Max * iPlotWidth
                        ixt = CInt(Margin_Top + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(2) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
                        Me.gr.DrawLine(PenC, Rec.X, ixt, Rec.X + Rec.Width, ixt)
                        ixt = CInt(Margin_Top + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(3) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
                        Me.gr.DrawLine(PenC, Rec.X, ixt, Rec.X + Rec.Width, ixt)
                        ixt = CInt(Margin_Top + iHalfHeight + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(6) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
                        Me.gr.DrawLine(PenC, Rec.X, ixt, Rec.X + Rec.Width, ixt)
                        ixt = CInt(Margin_Top + iHalfHeight + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(7) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
                        Me.gr.DrawLine(PenC, Rec.X, ixt, Rec.X + Rec.Width, ixt)

                        xRice = -1
                        xNil = -1

                    End If
                Next
                ' A bedtime with no rise after it inside the window carries the lines to the right
                ' edge.
                If xRice <> -1 Then
                    Rec.X = CInt(Margin_Left + (xRice / 60 - Me._GraphDrawInfo.X1_Low) / Me._GraphDrawInfo.X1_Max * iPlotWidth)
                    Rec.Y = Margin_Top
                    Rec.Width = CInt((Me._GraphDrawInfo.X1_Low + Me._GraphDrawInfo.X1_Max - (xRice / 60)) / Me._GraphDrawInfo.X1_Max * iPlotWidth)
                    ixt = CInt(Margin_Top + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(2) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
                    Me.gr.DrawLine(PenC, Rec.X, ixt, Rec.X + Rec.Width, ixt)
                    ixt = CInt(Margin_Top + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(3) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
                    Me.gr.DrawLine(PenC, Rec.X, ixt, Rec.X + Rec.Width, ixt)
                    ixt = CInt(Margin_Top + iHalfHeight + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(6) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
                    Me.gr.DrawLine(PenC, Rec.X, ixt, Rec.X + Rec.Width, ixt)
                    ixt = CInt(Margin_Top + iHalfHeight + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(7) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
                    Me.gr.DrawLine(PenC, Rec.X, ixt, Rec.X + Rec.Width, ixt)
                    xRice = -1
                    xNil = -1
                End If
                ' The third scan swaps the roles. xRice is set at the rise time and xNil at the
                ' bedtime, so the intervals are waking periods, drawn with settings 0, 1, 4 and 5.
                ' With rise 07:00, bedtime 23:00, X1_Low 6 and X1_Max 24: minute 420 sets xRice,
                ' minute 1380 sets xNil, and lines run from hour 7 to hour 23.
                Rice = False
                xRice = -1
                xNil = -1
                For hh = Int(Me._GraphDrawInfo.X1_Low) * 60 To Int(Me._GraphDrawInfo.X1_Low + Me._GraphDrawInfo.X1_Max) * 60
                    ' A bedtime met before any rise time means waking began before the left edge,
                    ' so the lines start at Margin_Left.
                    If Not Rice And Int(hh / 60) Mod 24 = Hour(CDate(sBedTime)) And hh Mod 60 = Minute(CDate(sBedTime)) Then
                        Rec.X = Margin_Left
                        Rec.Y = Margin_Top
                        Rec.Width = CInt((hh / 60 - Me._GraphDrawInfo.X1_Low) / Me._GraphDrawInfo.X1_Max * iPlotWidth)
                        ixt = CInt(Margin_Top + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(0) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
                        Me.gr.DrawLine(PenC, Rec.X, ixt, Rec.X + Rec.Width, ixt)
                        ixt = CInt(Margin_Top + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(1) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
                        Me.gr.DrawLine(PenC, Rec.X, ixt, Rec.X + Rec.Width, ixt)
                        ixt = CInt(Margin_Top + iHalfHeight + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(4) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
                        Me.gr.DrawLine(PenC, Rec.X, ixt, Rec.X + Rec.Width, ixt)
                        ixt = CInt(Margin_Top + iHalfHeight + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(5) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
                        Me.gr.DrawLine(PenC, Rec.X, ixt, Rec.X + Rec.Width, ixt)

                        Rice = True
                    End If
                    ' This sets xRice from the rise time, the opposite of the first two scans.
                    If Int(hh / 60) Mod 24 = Hour(CDate(sRiseTime)) And hh Mod 60 = Minute(CDate(sRiseTime)) Then
                        xRice = hh
                        If Not Rice Then
                            Rice = True
                        End If
                    End If
                    If Int(hh / 60) Mod 24 = Hour(CDate(sBedTime)) And hh Mod 60 = Minute(CDate(sBedTime)) Then
                        xNil = hh
                        If Not Rice Then
                            Rice = True
                        End If
                    End If
                    If xRice <> -1 And xNil <> -1 And xRice < xNil Then
                        Rec.X = CInt(Margin_Left + (xRice / 60 - Me._GraphDrawInfo.X1_Low) / Me._GraphDrawInfo.X1_Max * iPlotWidth)
                        Rec.Y = Margin_Top
                        Rec.Width = (xNil - xRice) / 60 / Me._GraphDrawInfo.X1_Max * iPlotWidth
                        ixt = CInt(Margin_Top + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(0) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
                        Me.gr.DrawLine(PenC, Rec.X, ixt, Rec.X + Rec.Width, ixt)
                        ixt = CInt(Margin_Top + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(1) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
                        Me.gr.DrawLine(PenC, Rec.X, ixt, Rec.X + Rec.Width, ixt)
                        ixt = CInt(Margin_Top + iHalfHeight + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(4) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
                        Me.gr.DrawLine(PenC, Rec.X, ixt, Rec.X + Rec.Width, ixt)
                        ixt = CInt(Margin_Top + iHalfHeight + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(5) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
                        Me.gr.DrawLine(PenC, Rec.X, ixt, Rec.X + Rec.Width, ixt)

                        xRice = -1
                        xNil = -1

                    End If
                Next
                ' A rise time with no later bedtime in the window carries the waking lines to the
                ' right edge.
                If xRice <> -1 Then
                    Rec.X = CInt(Margin_Left + (xRice / 60 - Me._GraphDrawInfo.X1_Low) / Me._GraphDrawInfo.X1_Max * iPlotWidth)
                    Rec.Y = Margin_Top
                    Rec.Width = CInt((Me._GraphDrawInfo.X1_Low + Me._GraphDrawInfo.X1_Max - (xRice / 60)) / Me._GraphDrawInfo.X1_Max * iPlotWidth)
                    ixt = CInt(Margin_Top + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(0) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
                    Me.gr.DrawLine(PenC, Rec.X, ixt, Rec.X + Rec.Width, ixt)
                    ixt = CInt(Margin_Top + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(1) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
                    Me.gr.DrawLine(PenC, Rec.X, ixt, Rec.X + Rec.Width, ixt)
                    ixt = CInt(Margin_Top + iHalfHeight + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(4) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
                    Me.gr.DrawLine(PenC, Rec.X, ixt, Rec.X + Rec.Width, ixt)
                    ixt = CInt(Margin_Top + iHalfHeight + ii - Fix(ii * (Me._GraphDrawInfo.HBISetting(5) - Me._GraphDrawInfo.Y1_Low) / (Me._GraphDrawInfo.Y1_Max - Me._GraphDrawInfo.Y1_Low)))
                    Me.gr.DrawLine(PenC, Rec.X, ixt, Rec.X + Rec.Width, ixt)
                    xRice = -1
                    xNil = -1
                End If
            End If
            ' Center alignment applies only to the two panel titles, which are centred on iX / 2
            ' near the top of each half.
            SF.Alignment = StringAlignment.Center

            gr.DrawString("HYPERBARIC AREA", TF, System.Drawing.Brushes.Black, Fix(iX / 2), 10, SF)

            ' The legend strings are drawn without SF, so they are left-aligned at the given x.
            ' Each value is paired with a unit string 55 px to its right. Rows are 15 px apart,
            ' with SBP at +10 and +25 and DBP at +70 and +85. The "mmHg +" rows carry settings 0
            ' and 1, the ones drawn during waking periods.
            gr.DrawString("SBP>" & Format(Me._GraphDrawInfo.HBISetting(0), "##0"), TF1, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 45, Margin_Top + 10)
            gr.DrawString("mmHg +", TF1, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 100, Margin_Top + 12)


            gr.DrawString("SBP>" & Format(Me._GraphDrawInfo.HBISetting(2), "##0"), TF1, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 45, Margin_Top + 10 + 15)
            gr.DrawString("mmHg", TF1, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 100, Margin_Top + 12 + 15)


            gr.DrawString("DBP>" & Format(Me._GraphDrawInfo.HBISetting(1), "##0"), TF1, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 45, Margin_Top + 10 + 60)
            gr.DrawString("mmHg +", TF1, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 100, Margin_Top + 12 + 60)


            gr.DrawString("DBP>" & Format(Me._GraphDrawInfo.HBISetting(3), "##0"), TF1, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 45, Margin_Top + 10 + 75)
            gr.DrawString("mmHg", TF1, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 100, Margin_Top + 12 + 75)


            gr.DrawString("HYPOBARIC AREA", TF, System.Drawing.Brushes.Black, Fix(iX / 2), iHalfHeight + 10, SF)

            ' The lower legend repeats the upper offsets shifted by iHalfHeight, using "<" and
            ' settings 4 to 7. The "mmHg +" rows again carry the waking-period settings 4 and 5.
            gr.DrawString("SBP<" & Format(Me._GraphDrawInfo.HBISetting(4), "##0"), TF1, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 45, Margin_Top + 10 + iHalfHeight)
            gr.DrawString("mmHg +", TF1, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 100, Margin_Top + 12 + iHalfHeight)


            gr.DrawString("SBP<" & Format(Me._GraphDrawInfo.HBISetting(6), "##0"), TF1, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 45, Margin_Top + 10 + 15 + iHalfHeight)
            gr.DrawString("mmHg", TF1, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 100, Margin_Top + 12 + 15 + iHalfHeight)


            gr.DrawString("DBP<" & Format(Me._GraphDrawInfo.HBISetting(5), "##0"), TF1, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 45, Margin_Top + 10 + 60 + iHalfHeight)
            gr.DrawString("mmHg +", TF1, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 100, Margin_Top + 12 + 60 + iHalfHeight)


            gr.DrawString("DBP<" & Format(Me._GraphDrawInfo.HBISetting(7), "##0"), TF1, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 45, Margin_Top + 10 + 75 + iHalfHeight)
            gr.DrawString("mmHg", TF1, System.Drawing.Brushes.Black, Margin_Left + iPlotWidth + 100, Margin_Top + 12 + 75 + iHalfHeight)

        Catch ex As Exception
            ' Drawing stops at the failing call, so whatever was already drawn stays on gr.
            MsgBox("clsGraphManager:Init_HBI:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
        Finally
            ' The fonts, pens and string format are created at the start of the method and
            ' disposed here whether or not drawing succeeded.
            TF.Dispose()
            TF1.Dispose()
            SF.Dispose()
            PenD.Dispose()
            PenC.Dispose()
            PenDW.Dispose()
            PenCW.Dispose()
        End Try
    End Sub
End Class
