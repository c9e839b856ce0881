' Prints the summary sheets, one sheet per page, and fills their fixed label cells with resource
' strings. SetSpreadFixData writes localized labels into the four sheets: sheets 1 and 2 use rows
' 13 and 14, and sheets 3 and 4 use row 14 only. PrintSummary_PrintPage later reads those same
' cells with GetText and draws them at fixed millimetre positions, with the layout chosen to match
' those rows. Each PrintPage call takes the first enabled sheet whose bPrinted flag is still
' False, so sheets print in order 1 to 4 and at most once each. The form-level iPageNo and
' bPrinted are only advanced here.
Option Strict Off
Option Explicit On

Imports ControlDB

Partial Public Class frmSummary
    Inherits System.Windows.Forms.Form
#Region "宣言部"
    '-----------------------------------------------------------------------------
    '   機能: サマリ情報管理業務
    '   機能説明:   サマリ情報の表示と入力
    '
    '   作成: 2006/11/23
    '   経歴: 2006/11/23  初版作成
    '
    '-----------------------------------------------------------------------------
    '共通領域

    '------------------------------------------------------------------
    '   算出項目構造体
    '------------------------------------------------------------------
    Private Structure typCalcPart
        ''' <summary>
        ''' lnSum is Long, so it can hold totals beyond the Integer range used for nMin and nMax.
        ''' </summary>
        Dim lnSum As Long       '項目の合計
        Dim nMin As Integer     '項目の最小値
        Dim nMax As Integer     '項目の最大値
        Dim fAve As Single      '項目の平均
        Dim fSD As Single       '項目の標準偏差
        Dim fSE As Single       '項目の標準誤差
        Dim fCV As Single       '項目の変動係数
    End Structure
    ''' <summary>
    ''' Groups counts, per-item statistics and ratio extremes with their times; the scalar fields
    ''' are usable at once, but the tCalcPart array is Nothing until Initialize runs.
    ''' </summary>
    Private Structure typCalcData
        Dim nQtyEffective As Integer    '有効件数
        Dim nQtyInvalid As Integer      '無効件数
        Dim tCalcPart() As typCalcPart
        Dim fMaxPrsRate As Single           '最大心拍数／安静時心拍数
        Dim fMinPrsRate As Single           '最小心拍数／安静時心拍数
        Dim fMaxPrsMax As Single            '最大心拍数／推定最大心拍数
        Dim fMinPrsMax As Single            '最小心拍数／推定最大心拍数
        Dim fMaxPrsMin As Single            '応答係数(ΔHR/ΔPRS)の最大値
        Dim fMinPrsMin As Single            '応答係数(ΔHR/ΔPRS)の最小値
        Dim dtMaxPrsMax As Date             '最大心拍数の時刻
        Dim dtMinPrsMax As Date             '最小心拍数の時刻
        Dim dtMaxPrsMin As Date             '最大応答係数の時刻
        Dim dtMinPrsMin As Date             '最小応答係数の時刻
        ''' <summary>
        ''' ReDim with upper bound 3 gives four typCalcPart elements, indices 0 to 3. Without
        ''' Preserve, any earlier contents are discarded on each call.
        ''' </summary>
        Public Sub Initialize()
            ReDim tCalcPart(3)
        End Sub
    End Structure

    '------------------------------------------------------------------
    '   タブ（tabMain 作成時の順番）
    '------------------------------------------------------------------
    Private Enum eTabName
        部分 = 1
        クロス = 2
        上下 = 3
    End Enum

    '------------------------------------------------------------------
    '   GraphStdVal.ModeKorO（1,2 は O 値で集計する。clsPrintOut と同じ）
    '------------------------------------------------------------------
    Private Enum eKorO
        O結合 = 1
        K結合 = 2
    End Enum

    '------------------------------------------------------------------
    '   MeasMain.AnalyzeMode（1 のとき部分区間あり）
    '------------------------------------------------------------------
    Private Enum eMode
        モードA = 1
    End Enum

#End Region

#Region "処理"
    ''' <summary>
    ''' Draws one page per call: header and footer rules, patient and hospital blocks, a ruled grid,
    ''' then text copied cell by cell from one summary sheet. Once PageUnit is Millimeter, all
    ''' coordinates are millimetres. Every row's y is ItemTop plus a running sum of gaps, so
    ''' changing one gap shifts every row drawn below it.
    ''' </summary>
    Private Sub PrintSummary_PrintPage _
    (ByVal sender As Object, _
     ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
     Handles PrintSummary.PrintPage

        Dim fonPT1 As Font  'フォント定義
        Dim fonPT2 As Font
        Dim fonPT3 As Font

        Dim ppMyPen As Pen  '罫線の書き方を決定
        Dim ppMyPen1 As Pen

        '-------------------------------------------------
        '追加 （　2006/0310　）
        'e.Graphicsは、印刷情報が含まれている。
        'これを引数にした、インスタンスを用意すると
        'プリンタへDarwLineやDrawStringで命令を送る
        'ことが出来る。
        '-------------------------------------------------
        Dim Param_Graphics As System.Drawing.Graphics

        ' Left edge of the table, 25 mm; every table x below is an offset from it, so the whole
        ' table moves with this one value.
        Dim ItemLeft As Integer     'サマリ印刷領域の左上を n、60として定義

        'グラフィカルのアライメント
        Dim sfcStr1 As New StringFormat
        Dim sfcStr2 As New StringFormat
        Dim sfcStr3 As New StringFormat
        ' Top reference for the table block, 60 mm: the title prints at 60, row 3 at 68, and the
        ' grid spans 88 to 116.
        Dim ItemTop As Integer      '外匡の上の線 
        ' Layout selector: 0 for sheets 1 and 2, 2 for sheet 3, 3 for sheet 4.
        Dim iIndex As Integer
        ' The sheet chosen for this page; every GetText below reads from it through the With
        ' block.
        Dim vSpSummary As FarPoint.Win.Spread.FpSpread

        Try
            ppMyPen = New Pen(Color.Black, 0.4)
            ppMyPen1 = New Pen(Color.Black, 0.2)
            ' Font sizes stay in points whatever PageUnit is, because this Font constructor uses
            ' point units.
            fonPT1 = New Font("MS Gothic", 14)
            fonPT2 = New Font("MS Gothic", 12)
            fonPT3 = New Font("MS Gothic", 10)

            ' All offsets here and below are in millimetres, because PageUnit is set to Millimeter
            ' before any drawing.
            ItemLeft = 25                           'left offset
            ItemTop = 60                            '上領域のoffset

            'アライメントのセット
            e.Graphics.PageUnit = GraphicsUnit.Millimeter
            Param_Graphics = e.Graphics
            ' With Far alignment, the x passed to DrawString becomes the right edge of the text,
            ' which is how the value columns line up on their right side.
            sfcStr1.Alignment = StringAlignment.Far
            ' Center alignment puts the middle of the page number at x 105, halfway between the 20
            ' and 190 mm rules.
            sfcStr2.Alignment = StringAlignment.Center
            sfcStr3.Alignment = StringAlignment.Near

            ' iPageNo is form-level and only incremented here, so it has to start at zero before a
            ' print run. It also supplies the number printed at the foot of the page.
            iPageNo = iPageNo + 1

            ' Picks the first enabled sheet not yet printed and marks it, so successive calls walk
            ' sheets 1 to 4 and skip disabled ones. bPrinted is never cleared in this handler, so
            ' it must be reset before a new run.
            If vspSummary1.Enabled = True And bPrinted(0) = False Then
                vSpSummary = vspSummary1
                bPrinted(0) = True
                iIndex = 0
            ElseIf vspSummary2.Enabled = True And bPrinted(1) = False Then
                vSpSummary = vspSummary2
                bPrinted(1) = True
                ' Sheet 2 shares sheet 1's layout because SetSpreadFixData fills the same label
                ' rows, 13 and 14, in both.
                iIndex = 0
            ElseIf vspSummary3.Enabled = True And bPrinted(2) = False Then
                vSpSummary = vspSummary3
                bPrinted(2) = True
                iIndex = 2
            ElseIf vspSummary4.Enabled = True And bPrinted(3) = False Then
                vSpSummary = vspSummary4
                bPrinted(3) = True
                iIndex = 3
            End If
            With vSpSummary
                '間に入る二本の横罫線
                Param_Graphics.DrawLine(ppMyPen, 20, 40, 190, 40)
                Param_Graphics.DrawLine(ppMyPen, 20, 265, 190, 265)
                ' The page number sits at y 270, below the footer rule at 265.
                Param_Graphics.DrawString("- " & iPageNo.ToString & " -", fonPT3, Brushes.Black, 105, 270, sfcStr2)

                ' Labels go at x 20 and values at x 50, in rows 6 mm apart at y 20, 26 and 32, all
                ' above the 40 mm rule.
                Param_Graphics.DrawString("Patient ID  :", fonPT2, Brushes.Black, 20, 20)
                Param_Graphics.DrawString("Patient Name:", fonPT2, Brushes.Black, 20, 26)
                Param_Graphics.DrawString("PrintOut    :", fonPT2, Brushes.Black, 20, 32)

                ' The patient ID comes from the first tDataP entry, while the name is read from
                ' cell (1,3) of the sheet being printed.
                Param_Graphics.DrawString((tDataP(0).KarteNO), fonPT2, Brushes.Black, 50, 20)
                Param_Graphics.DrawString(.ActiveSheet.GetText(1, 3), fonPT2, Brushes.Black, 50, 26)
                ' Prints the time of drawing, formatted by ChgDateFormatToString using the current
                ' language and area settings.
                Param_Graphics.DrawString(ChgDateFormatToString(Now, sLang, sArea, False, False, False), fonPT2, Brushes.Black, 50, 32)

                ' The hospital block at x 130 is drawn only when tHospital has been filled, and
                ' only its first entry is used.
                If Not tHospital Is Nothing Then

                    Param_Graphics.DrawString(tHospital(0).CompanyName, fonPT2, Brushes.Black, 130, 16)
                    ' An address of up to 20 characters takes one line at y 22. A longer one
                    ' prints its first 20 characters at y 22 and continues from character 21 at y
                    ' 26.
                    If tHospital(0).Address.Length <= 20 Then
                        Param_Graphics.DrawString((tHospital(0).Address), fonPT3, Brushes.Black, 130, 22)
                    Else
                        Param_Graphics.DrawString((Mid(tHospital(0).Address, 1, 20)), fonPT3, Brushes.Black, 130, 22)
                        Param_Graphics.DrawString((Mid(tHospital(0).Address, 21, (tHospital(0).Address.Length - 16))), fonPT3, Brushes.Black, 130, 26)
                    End If
                    ' Phone and e-mail follow at y 32 and 36, so the hospital block ends above the
                    ' 40 mm rule.
                    Param_Graphics.DrawString("TEL:" & (tHospital(0).Phone), fonPT3, Brushes.Black, 130, 32)
                    Param_Graphics.DrawString("E-Mail:" & (tHospital(0).Email), fonPT3, Brushes.Black, 130, 36)
                End If

                '罫線
                Param_Graphics.DrawLine(ppMyPen1, (ItemLeft + 0), (ItemTop + 28), (ItemLeft + 155), (ItemTop + 28)) '上の線
                ' Horizontal rules lie at 88, 94 and 116 mm. The 88–94 band holds the row 7 column
                ' headings, and the 94–116 body holds rows 8 to 11.
                Param_Graphics.DrawLine(ppMyPen1, (ItemLeft + 0), (ItemTop + 34), (ItemLeft + 155), (ItemTop + 34))
                Param_Graphics.DrawLine(ppMyPen1, (ItemLeft + 0), (ItemTop + 56), (ItemLeft + 155), (ItemTop + 56)) '下の線
                ' Vertical rules at x 25, 60, 80, 100, 120, 140, 160 and 180 mm make a 35 mm label
                ' column followed by six 20 mm value columns.
                Param_Graphics.DrawLine(ppMyPen1, (ItemLeft + 0), (ItemTop + 28), (ItemLeft + 0), (ItemTop + 56)) '左から
                Param_Graphics.DrawLine(ppMyPen1, (ItemLeft + 35), (ItemTop + 28), (ItemLeft + 35), (ItemTop + 56))
                Param_Graphics.DrawLine(ppMyPen1, (ItemLeft + 55), (ItemTop + 28), (ItemLeft + 55), (ItemTop + 56))
                Param_Graphics.DrawLine(ppMyPen1, (ItemLeft + 75), (ItemTop + 28), (ItemLeft + 75), (ItemTop + 56))
                Param_Graphics.DrawLine(ppMyPen1, (ItemLeft + 95), (ItemTop + 28), (ItemLeft + 95), (ItemTop + 56))
                Param_Graphics.DrawLine(ppMyPen1, (ItemLeft + 115), (ItemTop + 28), (ItemLeft + 115), (ItemTop + 56))
                Param_Graphics.DrawLine(ppMyPen1, (ItemLeft + 135), (ItemTop + 28), (ItemLeft + 135), (ItemTop + 56))
                Param_Graphics.DrawLine(ppMyPen1, (ItemLeft + 155), (ItemTop + 28), (ItemLeft + 155), (ItemTop + 56)) '右の線
                '
                'インスペシャル１
                '値
                Param_Graphics.DrawString((.ActiveSheet.GetText(1, 1)), fonPT1, Brushes.Black, (ItemLeft + 0), (ItemTop + 0))

                '値
                Param_Graphics.DrawString((.ActiveSheet.GetText(3, 1)), fonPT2, Brushes.Black, (ItemLeft + 0), (ItemTop + 8))
                ' Only sheets 1 and 2 print row 3 column 3, at x 80 and y 68, next to the row
                ' label.
                If iIndex = 0 Then
                    Param_Graphics.DrawString((.ActiveSheet.GetText(3, 3)), fonPT2, Brushes.Black, (ItemLeft + 55), (ItemTop + 8))
                End If
                '値
                Param_Graphics.DrawString((.ActiveSheet.GetText(4, 1)), fonPT2, Brushes.Black, (ItemLeft + 0), (ItemTop + 8 + 6))
                ' Row 5's label is at y 80, 6 mm below row 4 at y 74; its column 4 cell starts at
                ' x 93.
                Param_Graphics.DrawString((.ActiveSheet.GetText(5, 1)), fonPT2, Brushes.Black, (ItemLeft + 0), (ItemTop + 8 + 6 + 6))
                Param_Graphics.DrawString((.ActiveSheet.GetText(5, 4)), fonPT2, Brushes.Black, (ItemLeft + 68), (ItemTop + 8 + 6 + 6))
                '
                Param_Graphics.DrawString((.ActiveSheet.GetText(7, 2)), fonPT2, Brushes.Black, (ItemLeft + 38), (ItemTop + 8 + 6 + 6 + 9))
                ' Row 7 headings print at y 89, inside the 88–94 band. With the one above, their x
                ' values are 63, 85, 103, 127, 147 and 165 mm, one inside each value column.
                Param_Graphics.DrawString((.ActiveSheet.GetText(7, 3)), fonPT2, Brushes.Black, (ItemLeft + 38 + 22), (ItemTop + 8 + 6 + 6 + 9))
                Param_Graphics.DrawString((.ActiveSheet.GetText(7, 4)), fonPT2, Brushes.Black, (ItemLeft + 38 + 40), (ItemTop + 8 + 6 + 6 + 9))
                Param_Graphics.DrawString((.ActiveSheet.GetText(7, 5)), fonPT2, Brushes.Black, (ItemLeft + 38 + 64), (ItemTop + 8 + 6 + 6 + 9))
                Param_Graphics.DrawString((.ActiveSheet.GetText(7, 6)), fonPT2, Brushes.Black, (ItemLeft + 38 + 84), (ItemTop + 8 + 6 + 6 + 9))
                Param_Graphics.DrawString((.ActiveSheet.GetText(7, 7)), fonPT2, Brushes.Black, (ItemLeft + 38 + 102), (ItemTop + 8 + 6 + 6 + 9))
                '
                Param_Graphics.DrawString((.ActiveSheet.GetText(8, 1)), fonPT2, Brushes.Black, (ItemLeft + 0), (ItemTop + 8 + 6 + 6 + 9 + 6))
                ' Row 8's label sits at y 95, and rows 9 to 11 follow in 5 mm steps at 100, 105
                ' and 110, keeping all four inside the 94–116 body.
                Param_Graphics.DrawString((.ActiveSheet.GetText(9, 1)), fonPT2, Brushes.Black, (ItemLeft + 0), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5))
                Param_Graphics.DrawString((.ActiveSheet.GetText(10, 1)), fonPT2, Brushes.Black, (ItemLeft + 0), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5))
                Param_Graphics.DrawString((.ActiveSheet.GetText(11, 1)), fonPT2, Brushes.Black, (ItemLeft + 0), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5))
                '

                Select Case iIndex
                    ' Sheets 1 and 2 draw both row 13 (y 123) and row 14 (y 129). This matches
                    ' SetSpreadFixData, which fills row 13 and row 14 column 2 for those two
                    ' sheets.
                    Case 0
                        Param_Graphics.DrawString((.ActiveSheet.GetText(13, 1)), fonPT2, Brushes.Black, (ItemLeft + 0), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13))
                        Param_Graphics.DrawString((.ActiveSheet.GetText(13, 2)), fonPT2, Brushes.Black, (ItemLeft + 0 + 38), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13))
                        Param_Graphics.DrawString((.ActiveSheet.GetText(13, 4)), fonPT2, Brushes.Black, (ItemLeft + 0 + 74), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13))

                        Param_Graphics.DrawString((.ActiveSheet.GetText(14, 2)), fonPT2, Brushes.Black, (ItemLeft + 0 + 38), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6))
                        Param_Graphics.DrawString((.ActiveSheet.GetText(14, 4)), fonPT2, Brushes.Black, (ItemLeft + 0 + 74), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6))
                    ' Sheets 3 and 4 have their labels only in row 14, so only that row is drawn,
                    ' at y 129; cases 2 and 3 draw the same cells.
                    Case 2
                        Param_Graphics.DrawString((.ActiveSheet.GetText(14, 1)), fonPT2, Brushes.Black, (ItemLeft + 0), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6))
                        Param_Graphics.DrawString((.ActiveSheet.GetText(14, 2)), fonPT2, Brushes.Black, (ItemLeft + 0 + 38), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6))
                        Param_Graphics.DrawString((.ActiveSheet.GetText(14, 4)), fonPT2, Brushes.Black, (ItemLeft + 0 + 74), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6))
                    Case 3
                        Param_Graphics.DrawString((.ActiveSheet.GetText(14, 1)), fonPT2, Brushes.Black, (ItemLeft + 0), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6))
                        Param_Graphics.DrawString((.ActiveSheet.GetText(14, 2)), fonPT2, Brushes.Black, (ItemLeft + 0 + 38), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6))
                        Param_Graphics.DrawString((.ActiveSheet.GetText(14, 4)), fonPT2, Brushes.Black, (ItemLeft + 0 + 74), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6))
                End Select
                '
                Param_Graphics.DrawString((.ActiveSheet.GetText(16, 1)), fonPT2, Brushes.Black, (ItemLeft + 0), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6 + 8))
                ' Rows 16 and 17 print at y 137 and 143, with their column 4 text starting at x
                ' 90.
                Param_Graphics.DrawString((.ActiveSheet.GetText(16, 4)), fonPT2, Brushes.Black, (ItemLeft + 0 + 65), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6 + 8))
                Param_Graphics.DrawString((.ActiveSheet.GetText(17, 1)), fonPT2, Brushes.Black, (ItemLeft + 0), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6 + 8 + 6))
                Param_Graphics.DrawString((.ActiveSheet.GetText(17, 4)), fonPT2, Brushes.Black, (ItemLeft + 0 + 65), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6 + 8 + 6))

                ' Rows 19 to 22 start at y 152 and step 6 mm down to 170, with column 3 text
                ' starting at x 83.
                Param_Graphics.DrawString((.ActiveSheet.GetText(19, 1)), fonPT2, Brushes.Black, (ItemLeft + 0), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6 + 8 + 6 + 9))
                Param_Graphics.DrawString((.ActiveSheet.GetText(19, 3)), fonPT2, Brushes.Black, (ItemLeft + 0 + 58), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6 + 8 + 6 + 9))

                Param_Graphics.DrawString((.ActiveSheet.GetText(20, 1)), fonPT2, Brushes.Black, (ItemLeft + 0), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6 + 8 + 6 + 9 + 6))
                Param_Graphics.DrawString((.ActiveSheet.GetText(20, 3)), fonPT2, Brushes.Black, (ItemLeft + 0 + 58), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6 + 8 + 6 + 9 + 6))

                Param_Graphics.DrawString((.ActiveSheet.GetText(21, 1)), fonPT2, Brushes.Black, (ItemLeft + 0), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6 + 8 + 6 + 9 + 6 + 6))
                Param_Graphics.DrawString((.ActiveSheet.GetText(21, 3)), fonPT2, Brushes.Black, (ItemLeft + 0 + 58), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6 + 8 + 6 + 9 + 6 + 6))

                Param_Graphics.DrawString((.ActiveSheet.GetText(22, 1)), fonPT2, Brushes.Black, (ItemLeft + 0), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6 + 8 + 6 + 9 + 6 + 6 + 6))
                Param_Graphics.DrawString((.ActiveSheet.GetText(22, 3)), fonPT2, Brushes.Black, (ItemLeft + 0 + 58), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6 + 8 + 6 + 9 + 6 + 6 + 6))

                ' For sheets 1 and 2, row 3 column 2 is right-aligned to end at x 79, with column
                ' 4 following from x 95. For sheets 3 and 4, the same cell is left-aligned from x
                ' 75 instead.
                If iIndex = 0 Then
                    Param_Graphics.DrawString((.ActiveSheet.GetText(3, 2)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54), (ItemTop + 8), sfcStr1)
                    Param_Graphics.DrawString((.ActiveSheet.GetText(3, 4)), fonPT2, Brushes.Black, (ItemLeft + 0 + 70), (ItemTop + 8))
                Else
                    Param_Graphics.DrawString((.ActiveSheet.GetText(3, 2)), fonPT2, Brushes.Black, (ItemLeft + 0 + 50), (ItemTop + 8), sfcStr3)
                End If

                '値
                Param_Graphics.DrawString((.ActiveSheet.GetText(4, 2)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54), (ItemTop + 8 + 6), sfcStr1)        '年
                ' Rows 4 and 5 are right-aligned to x 79 and x 93, so values end against a fixed
                ' edge whatever their width.
                Param_Graphics.DrawString((.ActiveSheet.GetText(5, 2)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54), (ItemTop + 8 + 6 + 6), sfcStr1)    'MM/dd
                Param_Graphics.DrawString((.ActiveSheet.GetText(5, 3)), fonPT2, Brushes.Black, (ItemLeft + 0 + 68), (ItemTop + 8 + 6 + 6), sfcStr1)    '時刻
                '
                Param_Graphics.DrawString((.ActiveSheet.GetText(8, 2)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54), (ItemTop + 8 + 6 + 6 + 9 + 6), sfcStr1)
                ' Body values use Far alignment, so each x (79, 99, 119, 139, 159, 179 mm) is the
                ' right edge of the text, 1 mm inside the column's right rule at 80, 100 … 180.
                Param_Graphics.DrawString((.ActiveSheet.GetText(8, 3)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54 + 20), (ItemTop + 8 + 6 + 6 + 9 + 6), sfcStr1)
                Param_Graphics.DrawString((.ActiveSheet.GetText(8, 4)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54 + 40), (ItemTop + 8 + 6 + 6 + 9 + 6), sfcStr1)
                Param_Graphics.DrawString((.ActiveSheet.GetText(8, 5)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54 + 60), (ItemTop + 8 + 6 + 6 + 9 + 6), sfcStr1)
                Param_Graphics.DrawString((.ActiveSheet.GetText(8, 6)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54 + 80), (ItemTop + 8 + 6 + 6 + 9 + 6), sfcStr1)
                Param_Graphics.DrawString((.ActiveSheet.GetText(8, 7)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54 + 100), (ItemTop + 8 + 6 + 6 + 9 + 6), sfcStr1)

                ' Rows 9 to 11 reuse row 8's six right edges at y 100, 105 and 110.
                Param_Graphics.DrawString((.ActiveSheet.GetText(9, 2)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5), sfcStr1)
                Param_Graphics.DrawString((.ActiveSheet.GetText(9, 3)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54 + 20), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5), sfcStr1)
                Param_Graphics.DrawString((.ActiveSheet.GetText(9, 4)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54 + 40), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5), sfcStr1)
                Param_Graphics.DrawString((.ActiveSheet.GetText(9, 5)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54 + 60), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5), sfcStr1)
                Param_Graphics.DrawString((.ActiveSheet.GetText(9, 6)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54 + 80), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5), sfcStr1)
                Param_Graphics.DrawString((.ActiveSheet.GetText(9, 7)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54 + 100), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5), sfcStr1)

                Param_Graphics.DrawString((.ActiveSheet.GetText(10, 2)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5), sfcStr1)
                Param_Graphics.DrawString((.ActiveSheet.GetText(10, 3)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54 + 20), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5), sfcStr1)
                Param_Graphics.DrawString((.ActiveSheet.GetText(10, 4)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54 + 40), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5), sfcStr1)
                Param_Graphics.DrawString((.ActiveSheet.GetText(10, 5)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54 + 60), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5), sfcStr1)
                Param_Graphics.DrawString((.ActiveSheet.GetText(10, 6)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54 + 80), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5), sfcStr1)
                Param_Graphics.DrawString((.ActiveSheet.GetText(10, 7)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54 + 100), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5), sfcStr1)

                Param_Graphics.DrawString((.ActiveSheet.GetText(11, 2)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5), sfcStr1)
                Param_Graphics.DrawString((.ActiveSheet.GetText(11, 3)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54 + 20), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5), sfcStr1)
                Param_Graphics.DrawString((.ActiveSheet.GetText(11, 4)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54 + 40), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5), sfcStr1)
                Param_Graphics.DrawString((.ActiveSheet.GetText(11, 5)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54 + 60), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5), sfcStr1)
                Param_Graphics.DrawString((.ActiveSheet.GetText(11, 6)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54 + 80), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5), sfcStr1)
                Param_Graphics.DrawString((.ActiveSheet.GetText(11, 7)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54 + 100), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5), sfcStr1)

                ' Row 13 column 3 is drawn only for sheets 1 and 2, left-aligned from x 81 at y
                ' 123.
                If iIndex = 0 Then
                    Param_Graphics.DrawString((.ActiveSheet.GetText(13, 3)), fonPT2, Brushes.Black, (ItemLeft + 0 + 56), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13))
                End If

                ' Both branches draw row 14 column 3 at the same place, x 81 and y 129, so every
                ' sheet prints it.
                If iIndex = 0 Then
                    Param_Graphics.DrawString((.ActiveSheet.GetText(14, 3)), fonPT2, Brushes.Black, (ItemLeft + 0 + 56), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6))
                End If
                If iIndex <> 0 Then
                    Param_Graphics.DrawString((.ActiveSheet.GetText(14, 3)), fonPT2, Brushes.Black, (ItemLeft + 0 + 56), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6))
                End If
                ' Column 3 of rows 16 and 17 ends at x 87, just left of the column 4 text that
                ' starts at x 90.
                Param_Graphics.DrawString((.ActiveSheet.GetText(16, 3)), fonPT2, Brushes.Black, (ItemLeft + 0 + 62), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6 + 8), sfcStr1)
                Param_Graphics.DrawString((.ActiveSheet.GetText(17, 3)), fonPT2, Brushes.Black, (ItemLeft + 0 + 62), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6 + 8 + 6), sfcStr1)

                ' In rows 19 to 22, column 2 is right-aligned to x 79 and column 4 is left-aligned
                ' from x 105.
                Param_Graphics.DrawString((.ActiveSheet.GetText(19, 2)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6 + 8 + 6 + 9), sfcStr1)
                Param_Graphics.DrawString((.ActiveSheet.GetText(19, 4)), fonPT2, Brushes.Black, (ItemLeft + 0 + 80), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6 + 8 + 6 + 9))

                Param_Graphics.DrawString((.ActiveSheet.GetText(20, 2)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6 + 8 + 6 + 9 + 6), sfcStr1)
                Param_Graphics.DrawString((.ActiveSheet.GetText(20, 4)), fonPT2, Brushes.Black, (ItemLeft + 0 + 80), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6 + 8 + 6 + 9 + 6))

                Param_Graphics.DrawString((.ActiveSheet.GetText(21, 2)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6 + 8 + 6 + 9 + 6 + 6), sfcStr1)
                Param_Graphics.DrawString((.ActiveSheet.GetText(21, 4)), fonPT2, Brushes.Black, (ItemLeft + 0 + 80), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6 + 8 + 6 + 9 + 6 + 6))

                Param_Graphics.DrawString((.ActiveSheet.GetText(22, 2)), fonPT2, Brushes.Black, (ItemLeft + 0 + 54), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6 + 8 + 6 + 9 + 6 + 6 + 6), sfcStr1)
                Param_Graphics.DrawString((.ActiveSheet.GetText(22, 4)), fonPT2, Brushes.Black, (ItemLeft + 0 + 80), (ItemTop + 8 + 6 + 6 + 9 + 6 + 5 + 5 + 5 + 13 + 6 + 8 + 6 + 9 + 6 + 6 + 6))


            End With

            ' HasMorePages stays True until iPageNo reaches iPageMax. Each page uses up one
            ' enabled, unprinted sheet, so iPageMax has to equal the number of enabled sheets.
            ' Example: with sheets 1, 3 and 4 enabled and iPageMax 3, pages show sheet 1, then 3,
            ' then 4, and the job ends after page 3.
            If iPageNo >= iPageMax Then
                e.HasMorePages = False
            Else
                e.HasMorePages = True
            End If

        Catch ex As Exception
            ' A drawing error is shown in a critical message box titled with resource C4.
            ' HasMorePages was not set on that page, so it keeps its default of False and the job
            ' ends.
            MsgBox("frmSummary:PrintSummary_PrintPage:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
        Finally
            ' Pens and fonts are checked for Nothing because an exception can occur before they
            ' are created. The StringFormat objects exist from their declarations, so they are
            ' disposed directly.
            If Not ppMyPen Is Nothing Then ppMyPen.Dispose()
            If Not ppMyPen1 Is Nothing Then ppMyPen1.Dispose()
            If Not fonPT1 Is Nothing Then fonPT1.Dispose()
            If Not fonPT2 Is Nothing Then fonPT2.Dispose()
            If Not fonPT3 Is Nothing Then fonPT3.Dispose()
            sfcStr1.Dispose()
            sfcStr2.Dispose()
            sfcStr3.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Writes the fixed, language-dependent label text from resources into the four summary sheets;
    ''' the print handler later reads these same cells. Returns True once all four sheets are
    ''' filled, or False after reporting an exception.
    ''' </summary>
    Private Function SetSpreadFixData() As Boolean
        Dim vSpSummary As FarPoint.Win.Spread.FpSpread
        Dim iIndex As Integer

        Try
            ' Each pass handles one sheet: the Select sets the title and the label rows that
            ' differ per sheet, then the shared block fills the labels common to all four.
            For iIndex = 0 To 3
                Select Case iIndex
                    Case 0
                        vSpSummary = vspSummary1
                        With vSpSummary
                            ' SuspendLayout is paired with the ResumeLayout at the end of the
                            ' shared block, so each sheet resumes before the next one starts.
                            .SuspendLayout()

                            'ページタイトル
                            .ActiveSheet.SetText(1, 1, rm.GetString("L2106"))

                            'ヘッダー部
                            .ActiveSheet.SetText(13, 1, rm.GetString("L2114"))  '前
                            ' Sheets 1 and 2 get labels in row 13 and in row 14 column 2, and the
                            ' print handler draws both rows for them under iIndex 0.
                            .ActiveSheet.SetText(13, 2, rm.GetString("L2122"))  '収縮
                            .ActiveSheet.SetText(14, 2, rm.GetString("L2123"))  '拡張
                        End With
                    Case 1
                        vSpSummary = vspSummary2
                        With vSpSummary
                            .SuspendLayout()

                            'ページタイトル
                            .ActiveSheet.SetText(1, 1, rm.GetString("L2126"))

                            'ヘッダー部
                            .ActiveSheet.SetText(13, 1, rm.GetString("L2114"))  '前
                            .ActiveSheet.SetText(13, 2, rm.GetString("L2122"))  '収縮
                            .ActiveSheet.SetText(14, 2, rm.GetString("L2123"))  '拡張
                        End With
                    Case 2
                        vSpSummary = vspSummary3
                        With vSpSummary
                            .SuspendLayout()

                            'ページタイトル
                            .ActiveSheet.SetText(1, 1, rm.GetString("L2127"))

                            'ヘッダー部
                            .ActiveSheet.SetText(14, 1, rm.GetString("L2114"))  '前
                            ' Sheets 3 and 4 use row 14 only. In column 2, sheet 3 takes L2122 and
                            ' sheet 4 takes L2123, so one sheet has each of the two labels that
                            ' sheets 1 and 2 carry together.
                            .ActiveSheet.SetText(14, 2, rm.GetString("L2122"))  '収縮
                        End With
                    Case 3
                        vSpSummary = vspSummary4
                        With vSpSummary
                            .SuspendLayout()

                            'ページタイトル
                            .ActiveSheet.SetText(1, 1, rm.GetString("L2128"))

                            'ヘッダー部
                            .ActiveSheet.SetText(14, 1, rm.GetString("L2114"))  '前
                            .ActiveSheet.SetText(14, 2, rm.GetString("L2123"))  '拡張
                        End With
                End Select

                ' Labels shared by all sheets: column 1 of rows 3–5, 8–11, 16–17 and 19–22, plus
                ' the row 7 headings in columns 2 to 4.
                With vSpSummary
                    '表のヘッダー部
                    .ActiveSheet.SetText(3, 1, rm.GetString("L2107"))   'Ver#
                    .ActiveSheet.SetText(4, 1, rm.GetString("L2108"))   'Create By
                    .ActiveSheet.SetText(5, 1, rm.GetString("L2109"))   'Create On

                    .ActiveSheet.SetText(8, 1, rm.GetString("L2110"))   'Rec.Dur
                    .ActiveSheet.SetText(9, 1, rm.GetString("L2111"))   'Rec.Int
                    .ActiveSheet.SetText(10, 1, rm.GetString("L2112"))   'Rec.Cal
                    .ActiveSheet.SetText(11, 1, rm.GetString("L2113"))   'AVG.RT


                    .ActiveSheet.SetText(16, 1, rm.GetString("L2115"))   'Analy. Seg.
                    .ActiveSheet.SetText(17, 1, rm.GetString("L2116"))   'Sector
                    .ActiveSheet.SetText(19, 1, rm.GetString("L2117"))   'PRSmax
                    .ActiveSheet.SetText(20, 1, rm.GetString("L2119"))   'PRSmin
                    ' Row 20 takes L2119 and row 21 takes L2118; the resource keys do not follow
                    ' row order.
                    .ActiveSheet.SetText(21, 1, rm.GetString("L2118"))   'Δt
                    .ActiveSheet.SetText(22, 1, rm.GetString("L2120"))   'Wind
                    ' Only columns 2 to 4 of row 7 get headings here. The print handler also reads
                    ' columns 5 to 7, which this method leaves as they are.
                    .ActiveSheet.SetText(7, 2, rm.GetString("L2121"))   'All
                    .ActiveSheet.SetText(7, 3, rm.GetString("L2124"))   'Ec.
                    .ActiveSheet.SetText(7, 4, rm.GetString("L2125"))   'Re.
                    ' Resumes the layout suspended for this sheet in its Select branch.
                    .ResumeLayout()
                End With
            Next
        Catch ex As Exception
            MsgBox("frmSummary:PrintSummary_PrintPage:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
            Return False
        End Try

        ' Reached only when all four sheets were filled without an exception.
        Return True

    End Function
#End Region

End Class
