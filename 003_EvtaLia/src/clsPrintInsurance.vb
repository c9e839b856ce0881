' Prints a blood pressure report for one recording through a PrintDocument. PrintInsurance_Print
' copies the caller's hospital, patient, measurement arrays, graph settings and options into
' module fields. It then builds the trend-graph rows, runs CalcData for the statistics, works out
' the page count and starts printing. The PrintPage handler draws a common header on each page.
' Page 1 adds the trend graph, the summary and analysis tables, day/night averages, two charts
' from MakeGraph and the first 100 listed readings; later pages only continue the list through
' DrawNumData. CalcTime and JudgeVal are shared helpers for the analysis window and for
' per-reading range checks, and the fields must be set by PrintInsurance_Print before any
' PrintPage event reads them.
Option Strict Off
Option Explicit On

Imports ControlDB
Imports ControlDB.clsHospital
Imports ControlDB.clsPatient
Imports ControlDB.clsMeasMain
Imports ControlDB.clsMeasSub
Imports ControlDB.clsGraphStdVal

''' <summary>
''' Derives from Component so a designer container can own it; the PrintDialog and PrintDocument
''' created in InitializeComponent are reused by every print call on the same instance.
''' </summary>
Public Class clsPrintInsurance
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Designer constructor: runs the parameterless constructor first so both components exist,
    ''' then registers this instance with the container so disposing the container reaches Dispose
    ''' below.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer-tracked components are released only on explicit disposal; the base call runs
        ' on both paths so the Component cleanup is not skipped.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Shown before printing so the user can choose a printer; it is given the same PrinterSettings
    ''' object as PrintInsurance, so the choice applies to the printed document.
    ''' </summary>
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    ''' <summary>
    ''' Raises PrintPage once per page after Print is called, and again as long as the handler sets
    ''' HasMorePages to True.
    ''' </summary>
    Friend WithEvents PrintInsurance As System.Drawing.Printing.PrintDocument

    '注意:  以下のプロシージャは Component Designer で必要です。
    'この中で加筆がある場合は、Component Designer を使用して変更してください。
    'こちらのコード部では変更をしないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.PrintDialog = New System.Windows.Forms.PrintDialog
        Me.PrintInsurance = New System.Drawing.Printing.PrintDocument
    End Sub

#Region " 定数定義 "
    ''' <summary>
    ''' Marker stored in fSD, fSE and fCV when fewer than two effective readings exist; the
    ''' statistics table prints --- for any value equal to it.
    ''' </summary>
    Private Const NGDATA As Integer = -99999

    ''' <summary>
    ''' Fixed day band from 08:00 up to but excluding 21:00 and night band from 00:00 up to 05:00,
    ''' used only when _bAdjustTime is False and compared as times of day only.
    ''' </summary>
    Private Const DAY_S As String = "08:00:00"
    Private Const DAY_E As String = "21:00:00"
    Private Const NIGHT_S As String = "00:00:00"
    Private Const NIGHT_E As String = "05:00:00"
#End Region

#Region " モジュール変数定義 "

    '印刷機能
    Private _GraphData() As clsGraphManager.GraphDrawData
    ''' <summary>
    ''' _GraphData collects one trend point per selected reading in the order of tPrMeasSubG;
    ''' _GraphInfo holds the axis ranges and reference settings passed to the graph manager on page
    ''' 1.
    ''' </summary>
    Private _GraphInfo As clsGraphManager.GraphDrawInfo

    ''' <summary>
    ''' Option tables for the graph axis limits, indexed by a 1-based setting in tPrGraphStd minus
    ''' one; for example BpLo = 2 selects a lower pressure limit of 50 and BpHi = 3 an upper limit
    ''' of 300. DpTm gives an X span in hours, used only when the graph array is empty.
    ''' </summary>
    Private BPLo() As Integer = {0, 50, 100}
    Private BPHi() As Integer = {150, 200, 300}
    Private PRLo() As Integer = {0, 50, 100}
    Private PRHi() As Integer = {150, 200, 300}
    Private DPLo() As Integer = {0, 20, 30}
    Private DPHi() As Integer = {20, 40, 60}
    Private DpTm() As Integer = {12, 24, 48}

    ''' <summary>
    ''' nPrintPage counts the pages started in the current print job and is reset to 0 before Print;
    ''' nPageMax comes from the listed row count worked out in PrintInsurance_Print.
    ''' </summary>
    Private nPrintPage As Integer
    Private nListStart As Integer
    Private nPageMax As Integer
    ''' <summary>
    ''' Options and time texts copied from PrintInsurance_Print so the page handler and the
    ''' calculation methods can read them. _sStart and _sPeriod define the analysis window when
    ''' _bRjtOneHour is False; _sRise and _sBed split day and night when _bAdjustTime is True.
    ''' </summary>
    Private _bRjtOneHour As Boolean
    Private _bRjtOneData As Boolean
    Private _bAdjustTime As Boolean
    Private _sStart As String
    Private _sPeriod As String
    Private _sRise As String
    Private _sBed As String

    Private tPrHospital As tHospital

    Private tPrPatient As tPatient             'ユーザー情報ﾜｰｸ

    ''' <summary>
    ''' tPrMeasSubG supplies the graph points and the first and last times for the one-hour window;
    ''' tPrMeasSubC is the source for the statistics and the listing; tPrMeasSubCC is filled on page
    ''' 1 with only the rows inside the analysis window.
    ''' </summary>
    Private tPrMeasMain() As tMeasMain      '測定（サマリー）
    Private tPrMeasSubG() As tMeasSub       '測定（グラフ用）
    Private tPrMeasSubC() As tMeasSub       '測定（計算用）
    Private tPrMeasSubCC() As tMeasSub      '測定（一時計算用）

    Private tPrGraphStd As tGraphStdVal  'ｸﾞﾗﾌ基準値(1ページ2測定で同一)

    ''' <summary>
    ''' Results of CalcData, read on page 1 for the summary lines, the statistics table, the
    ''' day/night averages and both charts.
    ''' </summary>
    Private tCalcData As typCalcData

#End Region

    ''' <summary>
    ''' Returns True only after Print has been called. It returns False when no reading matches the
    ''' graph mode, when no window reading is effective, when the printer dialog is cancelled or
    ''' when an exception is caught; each failure except the cancel shows a message box.
    ''' </summary>
    Friend Function PrintInsurance_Print(ByVal bRjtOneHour As Boolean,
                                         ByVal bRjtOneData As Boolean,
                                         ByVal bAdjustTime As Boolean,
                                         ByVal tHospital As tHospital,
                                         ByVal tPatient As tPatient,
                                         ByVal tMeasMain() As tMeasMain,
                                         ByVal tMeasSubG() As tMeasSub,
                                         ByVal tMeasSubC() As tMeasSub,
                                         ByVal tGraphStd As tGraphStdVal,
                                         Optional ByVal sStart As String = "",
                                         Optional ByVal sPeriod As String = "",
                                         Optional ByVal sRise As String = "",
                                         Optional ByVal sBed As String = "") As Boolean
        Try
            Dim nIndex As Integer
            Dim nCalcCnt As Integer

            With PrintInsurance
                ' OriginAtMargins puts drawing coordinate 0,0 at the margin corner, so every
                ' position used in PrintPage is offset by the 75 left and 50 top margins, in
                ' hundredths of an inch.
                .OriginAtMargins = True
                .DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(75, 0, 50, 0)
                .DefaultPageSettings.Landscape = False
                .DocumentName = "24houranalysis"

                ' Handing the dialog the document's own settings object lets the dialog edit the
                ' same PrinterSettings the document prints with.
                PrintDialog.PrinterSettings = .PrinterSettings
            End With

            _bRjtOneHour = bRjtOneHour
            _bRjtOneData = bRjtOneData
            _bAdjustTime = bAdjustTime
            _sStart = sStart
            _sPeriod = sPeriod
            _sRise = sRise
            _sBed = sBed

            '構造体の初期化
            tPrMeasMain = Nothing '測定（サマリー）
            tPrMeasSubG = Nothing   '測定（グラフ用）
            tPrMeasSubC = Nothing   '測定（計算用）
            _GraphData = Nothing

            ReDim tPrMeasMain(UBound(tMeasMain))          '測定（サマリー）
            ReDim tPrMeasSubG(UBound(tMeasSubG))        '測定（グラフ用）
            ReDim tPrMeasSubC(UBound(tMeasSubC))          '測定（計算用）

            '引数を保存
            tPrMeasMain = tMeasMain      '測定（サマリー）
            tPrMeasSubG = tMeasSubG     '測定（グラフ用）
            tPrMeasSubC = tMeasSubC       '測定（計算用）
            tPrHospital = tHospital

            ' tPatientを渡すように変更する
            tPrPatient = tPatient

            tPrGraphStd = tGraphStd

            'グラフ表示用データへセット
            For nIndex = 0 To tPrMeasSubG.Length - 1
                ' ModeKorO chooses which value set of each reading is plotted, and KorO on the
                ' reading tells which sets qualify, with 3 qualifying for either. Mode 1 plots O
                ' values of rows with KorO 2 or 3 and mode 3 plots K values of rows with 1 or 3.
                ' Mode 2 prefers O and falls back to K for KorO 1; mode 4 prefers K and falls back
                ' to O for KorO 2. Any other mode adds no point.
                Select Case tPrGraphStd.ModeKorO
                    Case 1  'mnuOscProbably.Checked = True
                        If tPrMeasSubG(nIndex).KorO = 2 Or tPrMeasSubG(nIndex).KorO = 3 Then
                            Call CopyRowMeasToGraph(True, _GraphData, tPrMeasSubG(nIndex))
                        End If
                    Case 3  'mnuKorotProbably.Checked = True
                        If tPrMeasSubG(nIndex).KorO = 1 Or tPrMeasSubG(nIndex).KorO = 3 Then
                            Call CopyRowMeasToGraph(False, _GraphData, tPrMeasSubG(nIndex))
                        End If
                    Case 2  'mnuDispBoth.Checked = True
                        If tPrMeasSubG(nIndex).KorO = 2 Or tPrMeasSubG(nIndex).KorO = 3 Then
                            Call CopyRowMeasToGraph(True, _GraphData, tPrMeasSubG(nIndex))
                        ElseIf tPrMeasSubG(nIndex).KorO = 1 Then
                            Call CopyRowMeasToGraph(False, _GraphData, tPrMeasSubG(nIndex))
                        End If
                    Case 4  '基本、K優先
                        If tPrMeasSubG(nIndex).KorO = 1 Or tPrMeasSubG(nIndex).KorO = 3 Then
                            Call CopyRowMeasToGraph(False, _GraphData, tPrMeasSubG(nIndex))
                        ElseIf tPrMeasSubG(nIndex).KorO = 2 Then
                            Call CopyRowMeasToGraph(True, _GraphData, tPrMeasSubG(nIndex))
                        End If
                    Case Else
                        'No Code
                End Select
            Next

            ' No reading matched the mode, so there is nothing to plot; the user is warned and
            ' neither the dialog nor printing follows.
            If _GraphData Is Nothing Then
                MsgBox(rm.GetString("M1109"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
                Return False
            End If

            ' CalcData fills tCalcData and returns through nCalcCnt the number of rows the listing
            ' will hold; it returns False when no reading in the window counts as effective.
            If CalcData(nCalcCnt) = False Then
                MsgBox(rm.GetString("M1109"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
                Return False
            End If

            ' With the one-hour option DrawNumData lists every row of tPrMeasSubC, not only the
            ' window, so the page count is taken from the whole array.
            If bRjtOneHour = True Then
                nCalcCnt = tPrMeasSubC.Length
            End If

            ' Statistics are already computed at this point, but a cancelled dialog prints nothing
            ' and returns False.
            If PrintDialog.ShowDialog() = DialogResult.Cancel Then
                Return False
            End If

            ' Page 1 lists 100 rows and every later page up to 300, in three columns of 100.
            ' Example: nCalcCnt = 450 leaves 350 rows after the first page. That is 350 \ 300 = 1
            ' full page plus 1 page for the remaining 50, so nPageMax = 3.
            If nCalcCnt <= 100 Then
                nPageMax = 1
            Else
                nPageMax = 1 + (nCalcCnt - 100) \ 300
                nPageMax += CInt(IIf(((nCalcCnt - 100) Mod 300) > 0, 1, 0))
            End If
            ' Both counters are reset here because PrintPage increments nPrintPage from 0 and the
            ' same instance can print again.
            nPrintPage = 0
            nListStart = 0

            'イベントルーチン PrintInsurance_PrintPage を実行
            PrintInsurance.Print()

            Return True

        Catch ex As Exception
            MsgBox("clsPrintInsurance:PrintInsurance_Print:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Appends one element to GraphData, creating a one-element array on first use and otherwise
    ''' growing it by one with ReDim Preserve, then fills it from either the K or the O fields of
    ''' MeasData. bManual is True when the value 16 bit is set in the matching Ecode, e.g. KEcode 18
    ''' sets it and KEcode 2 does not. Returns False only if an exception was caught.
    ''' </summary>
    Private Function CopyRowMeasToGraph(ByVal bDspOsc As Boolean, ByRef GraphData() As clsGraphManager.GraphDrawData, ByVal MeasData As tMeasSub) As Boolean

        Dim Index As Integer
        Dim ModeOscillo As Boolean = True

        Try

            If GraphData Is Nothing Then
                ReDim Preserve GraphData(0)
            Else
                ReDim Preserve GraphData(UBound(GraphData) + 1)
            End If

            ' False copies the K set; the ElseIf compares with ModeOscillo, which stays True, so
            ' it takes every True argument and copies the O set.
            If bDspOsc = False Then

                Index = UBound(GraphData)

                GraphData(Index).dtMeasDate = MeasData.MeasDateTime
                GraphData(Index).bExclude = MeasData.Exclude
                GraphData(Index).iSYS = MeasData.KSys
                GraphData(Index).iDIA = MeasData.KDia
                GraphData(Index).iMAP = MeasData.KMap
                GraphData(Index).iPR = MeasData.KPul
                GraphData(Index).sDP = MeasData.KDP
                GraphData(Index).iError = CInt(MeasData.KError)
                GraphData(Index).sComments = MeasData.Comment
                GraphData(Index).KorO = "K"
                GraphData(Index).bManual = CType(IIf((MeasData.KEcode And 16) = 16, True, False), Boolean)

            ElseIf bDspOsc = ModeOscillo Then

                Index = UBound(GraphData)

                GraphData(Index).dtMeasDate = MeasData.MeasDateTime
                GraphData(Index).bExclude = MeasData.Exclude
                GraphData(Index).iSYS = MeasData.OSys
                GraphData(Index).iDIA = MeasData.ODia
                GraphData(Index).iMAP = MeasData.OMap
                GraphData(Index).iPR = MeasData.OPul
                GraphData(Index).sDP = MeasData.ODP
                GraphData(Index).iError = CInt(MeasData.OError)
                GraphData(Index).sComments = MeasData.Comment
                GraphData(Index).KorO = "O"
                GraphData(Index).bManual = CType(IIf((MeasData.OEcode And 16) = 16, True, False), Boolean)

            End If

            Return True

        Catch ex As Exception
            MsgBox("clsPrintInsurance:CopyRowMeasToGraph:" & ex.Message, MsgBoxStyle.Exclamation, rm.GetString("C4"))
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Called once per page by the PrintDocument. Each page gets the frame, title, date, version,
    ''' page number and patient block; page 1 adds the graph, summaries, averages, charts, signature
    ''' block and the first 100 listed rows, and later pages continue the list. HasMorePages is set
    ''' from nPrintPage against nPageMax, which ends the sequence.
    ''' </summary>
    Private Sub PrintInsurance_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintInsurance.PrintPage
        Try

            Dim mGraph As New clsGraphManager
            Dim GraphImage As New System.Windows.Forms.PictureBox
            Dim Font3 As New Font("MS Gothic", 7)
            Dim Font4 As New Font("MS Gothic", 8)
            Dim Font5 As New Font("MS Gothic", 9)
            Dim Font6 As New Font("MS Gothic", 10)
            Dim sf1 As New StringFormat
            Dim sf2 As New StringFormat
            Dim sf3 As New StringFormat
            Dim pen1 As New Pen(Color.Black, 1)
            Dim pen2 As New Pen(Color.Black, 1.2)
            Dim pen3 As New Pen(Color.Black, 1.4)
            Dim pen4 As New Pen(Color.DarkGray, 1)
            ' Static, so once a cancellation has been seen it stays True for later calls on this
            ' instance and each such call ends the document at once.
            Static Cancel As Boolean
            Dim gr As System.Drawing.Graphics = e.Graphics
            Dim nCnt As Integer

            If e.Cancel = True Then
                Cancel = True
            End If

            If Cancel = True Then
                e.HasMorePages = False
                Exit Sub
            End If

            sf1.Alignment = StringAlignment.Center
            sf3.Alignment = StringAlignment.Far
            sf2.Alignment = StringAlignment.Near

            ' Incremented before drawing so the first call draws page 1; the footer shows it
            ' against nPageMax, e.g. 2/3.
            nPrintPage += 1

            'BOX
            Call gr.DrawRectangle(pen1, 0, 20, 700, 1040)
            Call gr.DrawRectangle(pen2, 10, 30, 680, 70)

            'Program
            Call gr.DrawString("24時間血圧計解析結果", Font4, Brushes.Black, 20, 5, sf2)
            'Date
            Call gr.DrawString(Format(Now, "yyyy年MM月dd日"), Font4, Brushes.Black, 600, 5, sf2)

            Call gr.DrawString("TORTAZO Doctor Pro 3.0 " & sVersion, Font4, Brushes.Black, 500, 1060, sf2)

            'ページ情報
            Call gr.DrawString(nPrintPage.ToString() & "/" & nPageMax.ToString, Font5, Brushes.Black, 320, 1070, sf1)

            '基本情報
            Call gr.DrawString("ID   : ", Font6, Brushes.Black, 20, 40, sf2)
            Call gr.DrawString("氏名 : ", Font6, Brushes.Black, 20, 80, sf2)
            Call gr.DrawString("様", Font6, Brushes.Black, 180, 80, sf2)
            Call gr.DrawString("生年月日 : ", Font6, Brushes.Black, 240, 40, sf2)
            Call gr.DrawString("年齢     : ", Font6, Brushes.Black, 240, 60, sf2)
            Call gr.DrawString("才", Font6, Brushes.Black, 400, 60, sf2)
            Call gr.DrawString("性別     : ", Font6, Brushes.Black, 240, 80, sf2)
            Call gr.DrawString("主治医", Font5, Brushes.Black, 460, 40, sf2)

            '基本情報
            Call gr.DrawString(tPrPatient.KarteNO, Font6, Brushes.Black, 70, 40, sf2)
            Call gr.DrawString(tPrPatient.LastName & " " & tPrPatient.FirstName, Font6, Brushes.Black, 70, 80, sf2)
            Call gr.DrawString(tPrPatient.Birthday.ToString("yyyy/MM/dd"), Font6, Brushes.Black, 320, 40, sf2)
            Call gr.DrawString(CalAge(tPrPatient.Birthday, Now).ToString, Font6, Brushes.Black, 320, 60, sf2)
            ' Sex 1 and 2 print a label; any other value leaves the field blank.
            Select Case tPrPatient.Sex
                Case 1
                    Call gr.DrawString("男性", Font6, Brushes.Black, 320, 80, sf2)
                Case 2
                    Call gr.DrawString("女性", Font6, Brushes.Black, 320, 80, sf2)
            End Select
            Call gr.DrawString(tPrPatient.Doctor, Font6, Brushes.Black, 500, 60, sf2)

            '線Garph上
            Call gr.DrawLine(pen2, 20, 55, 200, 55)
            Call gr.DrawLine(pen2, 20, 95, 200, 95)
            Call gr.DrawLine(pen2, 240, 55, 420, 55)
            Call gr.DrawLine(pen2, 240, 75, 420, 75)
            Call gr.DrawLine(pen2, 240, 95, 420, 95)

            ' Everything inside this block is drawn only on the first page.
            If nPrintPage = 1 Then

                GraphImage.Image = Nothing

                ' The graph manager renders into this 470 by 330 PictureBox, and its Image is then
                ' drawn onto the page at 5,630.
                GraphImage.Width = 470
                GraphImage.Height = 330

                Dim sBeginTm As DateTime
                Dim sEndTm As DateTime
                Dim sBeginTm2 As DateTime
                Dim sEndTm2 As DateTime
                Dim nDiffHH As Integer

                ' Graph span: the first point's time rounded down to the hour and the last point's
                ' time rounded up, so nDiffHH is a whole number of hours. Entry 0 is taken as the
                ' start and the last entry as the end; for example 10:20 and 09:45 the next day
                ' become 10:00 and 10:00, so nDiffHH = 24.
                sBeginTm = _GraphData(0).dtMeasDate
                sBeginTm = DateAdd(DateInterval.Minute, CDbl(-sBeginTm.Minute), sBeginTm)

                sEndTm = _GraphData(UBound(_GraphData)).dtMeasDate
                If (sEndTm.Minute <> 0) Then
                    sEndTm = DateAdd(DateInterval.Minute, CDbl(60 - sEndTm.Minute), sEndTm)
                End If

                nDiffHH = CInt(DateDiff(DateInterval.Hour, sBeginTm, sEndTm))

                ' sBeginTm2 and sEndTm2 are the analysis window, built from the same inputs as in
                ' CalcData and DrawNumData; with the option on, CalcTime moves the start to the
                ' next full hour plus one hour and caps the end 24 hours later.
                If _bRjtOneHour = True Then
                    '１時間未満は削除する・・・モード
                    'sBeginTm2：計算用測定開始時刻
                    'sEndTm2  ：計算用測定終了時刻

                    sBeginTm2 = tPrMeasSubG(LBound(tPrMeasSubG)).MeasDateTime
                    sEndTm2 = tPrMeasSubG(UBound(tPrMeasSubG)).MeasDateTime

                    Call CalcTime(_bRjtOneHour, sBeginTm2, sEndTm2)

                Else
                    'データ削除無
                    'sBeginTm2：計算用測定開始時刻
                    'sEndTm2  ：計算用測定終了時刻

                    sBeginTm2 = ChgDateFormatToDate(_sStart & ":00", sLang, sArea)
                    ' Without the option the window is the configured start text plus _sPeriod
                    ' hours; Val reads the leading number of the text, so a non-numeric period
                    ' gives 0 hours.
                    sEndTm2 = DateAdd(DateInterval.Hour, Val(_sPeriod), sBeginTm2)

                End If

                ' A window shorter than 24 hours gets one more minute at its end before it is
                ' handed to the graph manager; for example 12:00 to 18:00 becomes 12:00 to 18:01.
                If DateDiff(DateInterval.Hour, sBeginTm2, sEndTm2) >= 24 Then
                    sEndTm2 = sEndTm2
                Else
                    sEndTm2 = DateAdd(DateInterval.Minute, 1, sEndTm2)
                End If

                _GraphInfo.DrawMode = clsGraphManager.GraphDrawMode.PrintTrend

                ' The X axis starts at the hour of the first point and spans nDiffHH hours; a
                ' first point at 10:20 with nDiffHH 24 gives X1_Low 10 and X1_Max 24.
                If Not _GraphData Is Nothing AndAlso _GraphData.Length > 0 Then
                    _GraphInfo.X1_Low = _GraphData(0).dtMeasDate.Hour
                    _GraphInfo.X1_Max = nDiffHH
                Else
                    _GraphInfo.X1_Low = 0
                    _GraphInfo.X1_Max = DpTm(tPrGraphStd.TmHi - 1)
                End If

                ' Y1 is the pressure axis and Y2 the second axis, each read from the option tables
                ' with the 1-based settings; a setting outside 1 to 3 raises an index error that
                ' the handler's Catch reports.
                _GraphInfo.Y1_Low = BPLo(tPrGraphStd.BpLo - 1)
                _GraphInfo.Y1_Max = BPHi(tPrGraphStd.BpHi - 1)
                _GraphInfo.Y2_Low = DPLo(tPrGraphStd.DpLo - 1)
                _GraphInfo.Y2_Max = DPHi(tPrGraphStd.DpHi - 1)

                ' Eight reference values from tPrGraphStd are passed in this fixed order inside
                ' GraphInfo, which is assigned to the graph manager before its drawing calls.
                ReDim _GraphInfo.HBISetting(7)

                _GraphInfo.HBISetting(0) = tPrGraphStd.HpAIS
                _GraphInfo.HBISetting(1) = tPrGraphStd.HpAID
                _GraphInfo.HBISetting(2) = tPrGraphStd.HpSIS
                _GraphInfo.HBISetting(3) = tPrGraphStd.HpSID
                _GraphInfo.HBISetting(4) = tPrGraphStd.HoAIS
                _GraphInfo.HBISetting(5) = tPrGraphStd.HoAID
                _GraphInfo.HBISetting(6) = tPrGraphStd.HoSIS
                _GraphInfo.HBISetting(7) = tPrGraphStd.HoSID

                mGraph.GraphInfo = _GraphInfo

                '印刷の場合の時間計算
                sBeginTm = _GraphData(0).dtMeasDate
                sEndTm = _GraphData(UBound(_GraphData)).dtMeasDate
                Call CalcTime(_bRjtOneHour, sBeginTm, sEndTm, 0, 0, _sPeriod)
                Call mGraph.GraphDraw_Init(GraphImage, ChgDateFormatToString(sBeginTm, sLang, sArea, True, True, True), "", 0, 0, _sRise, _sBed, ChgDateFormatToString(_GraphData(0).dtMeasDate, sLang, sArea, True, False, False) & ":00:00", False, False, True,
                                          ChgDateFormatToString(sBeginTm, sLang, sArea, True, True, True),
                                          ChgDateFormatToString(sEndTm, sLang, sArea, True, True, True),
                                          _bRjtOneHour,
                                          ChgDateFormatToString(sBeginTm2, sLang, sArea, True, True, True),
                                          ChgDateFormatToString(sEndTm2, sLang, sArea, True, True, True),
                                          "")

                ' Data drawing receives the window start as text and the window length in whole
                ' hours as text.
                Call mGraph.GraphDraw_Data(GraphImage, _GraphData, 0, ChgDateFormatToString(sBeginTm2, sLang, sArea, True, True, True), "", DateDiff(DateInterval.Hour, sBeginTm2, sEndTm2).ToString, 0, _sRise, _sBed, False)

                Call gr.DrawImage(GraphImage.Image, 5, 630)

                Call gr.DrawRectangle(pen2, 20, 933, 380, 100)

                ' Summary block: labels at x 40 and values at x 140, one line every 15 units.
                Call gr.DrawString("【概況】", Font5, Brushes.Black, 20, 120, sf2)
                Call gr.DrawString("測定期間", Font5, Brushes.Black, 40, 135, sf2)
                Call gr.DrawString("有効/全データ", Font5, Brushes.Black, 40, 150, sf2)
                Call gr.DrawString("測定器", Font5, Brushes.Black, 40, 165, sf2)
                Call gr.DrawString("起床/就寝時刻", Font5, Brushes.Black, 40, 180, sf2)

                Dim nHH As Integer
                Dim nMM As Integer

                'Start/End
                sBeginTm = tPrMeasSubG(LBound(tPrMeasSubG)).MeasDateTime
                sEndTm = tPrMeasSubG(UBound(tPrMeasSubG)).MeasDateTime
                Call CalcTime(False, sBeginTm, sEndTm, nHH, nMM)
                Call gr.DrawString(ChgDateFormatToString(sBeginTm, sLang, sArea, True, True, False) & " -> " & _
                                   ChgDateFormatToString(sEndTm, sLang, sArea, True, True, False) & "  " & _
                                   nHH.ToString & "時間" & IIf(nMM = 0, "", nMM.ToString & "分"), Font5, Brushes.Black, 140, 135, sf2)
                'Data
                Call gr.DrawString(tCalcData.nQtyEffectiveA.ToString & " / " & (tCalcData.nQtyEffectiveA + tCalcData.nQtyInvalidA).ToString & _
                                   "  (" & (tCalcData.nQtyEffectiveA / (tCalcData.nQtyEffectiveA + tCalcData.nQtyInvalidA) * 100).ToString("##0.0") & "%)", Font5, Brushes.Black, 140, 150, sf2)
                'Unit
                Call gr.DrawString(tPrMeasMain(0).MeasMach, Font5, Brushes.Black, 140, 165, sf2)

                Call gr.DrawString(_sRise & " / " & _sBed, Font5, Brushes.Black, 140, 180, sf2)

                Call gr.DrawString("【解析結果】", Font5, Brushes.Black, 20, 210, sf2)
                Call gr.DrawString("対象期間", Font5, Brushes.Black, 40, 225, sf2)
                Call gr.DrawString("有効/全データ", Font5, Brushes.Black, 40, 240, sf2)

                ' The analysis window again, this time for the printed period and its length;
                ' CalcTime returns the hours and minutes in nHH and nMM after adjusting the start
                ' or end.
                If _bRjtOneHour Then
                    '１時間未満は削除する・・・モード
                    'sBeginTm：計算用測定開始時刻
                    'sEndTm  ：計算用測定終了時刻

                    sBeginTm = tPrMeasSubG(LBound(tPrMeasSubG)).MeasDateTime
                    sEndTm = tPrMeasSubG(UBound(tPrMeasSubG)).MeasDateTime

                Else
                    'データ削除無
                    'sBeginTm：計算用測定開始時刻
                    'sEndTm  ：計算用測定終了時刻

                    sBeginTm = ChgDateFormatToDate(_sStart & ":00", sLang, sArea)
                    sEndTm = DateAdd(DateInterval.Hour, Val(_sPeriod), sBeginTm)
                End If

                Call CalcTime(_bRjtOneHour, sBeginTm, sEndTm, nHH, nMM, _sPeriod)
                Call gr.DrawString(ChgDateFormatToString(sBeginTm, sLang, sArea, True, True, False) & " -> " & _
                                   ChgDateFormatToString(sEndTm, sLang, sArea, True, True, False) & "  " & _
                                   nHH.ToString & "時間" & IIf(nMM = 0, "", nMM.ToString & "分"), Font5, Brushes.Black, 140, 225, sf2)

                'Data
                Call gr.DrawString(tCalcData.nQtyEffectiveP.ToString & " / " & (tCalcData.nQtyEffectiveP + tCalcData.nQtyInvalidP).ToString & _
                                   "  (" & (tCalcData.nQtyEffectiveP / (tCalcData.nQtyEffectiveP + tCalcData.nQtyInvalidP) * 100).ToString("##0.0") & "%)", Font5, Brushes.Black, 140, 240, sf2)

                Call gr.DrawString("最小   平均   最大     SD     CV(%)", Font5, Brushes.Black, 140, 265, sf2)
                Call gr.DrawString("SBP[mmHg]", Font5, Brushes.Black, 40, 280, sf2)
                Call gr.DrawString("DBP[mmHg]", Font5, Brushes.Black, 40, 295, sf2)
                Call gr.DrawString("PUL[BPM]", Font5, Brushes.Black, 40, 310, sf2)

                ' Entries 0, 1 and 2 of tCalcPart are the SBP, DBP and PUL rows, each 15 units
                ' lower. Any statistic equal to NGDATA prints ---, which happens to SD and CV when
                ' fewer than two effective readings exist.
                For nCnt = 0 To 2
                    'Data
                    Call gr.DrawString(IIf(tCalcData.tCalcPart(nCnt).nMin = NGDATA, "---", tCalcData.tCalcPart(nCnt).nMin.ToString("##0")), Font5, Brushes.Black, 170, 280 + 15 * nCnt, sf3)
                    Call gr.DrawString(IIf(tCalcData.tCalcPart(nCnt).fAve = NGDATA, "---", tCalcData.tCalcPart(nCnt).fAve.ToString("##0")), Font5, Brushes.Black, 215, 280 + 15 * nCnt, sf3)
                    Call gr.DrawString(IIf(tCalcData.tCalcPart(nCnt).nMax = NGDATA, "---", tCalcData.tCalcPart(nCnt).nMax.ToString("##0")), Font5, Brushes.Black, 260, 280 + 15 * nCnt, sf3)
                    Call gr.DrawString(IIf(tCalcData.tCalcPart(nCnt).fSD = NGDATA, "---", tCalcData.tCalcPart(nCnt).fSD.ToString("##0.00")), Font5, Brushes.Black, 325, 280 + 15 * nCnt, sf3)
                    Call gr.DrawString(IIf(tCalcData.tCalcPart(nCnt).fCV = NGDATA, "---", tCalcData.tCalcPart(nCnt).fCV.ToString("##0.00")), Font5, Brushes.Black, 370, 280 + 15 * nCnt, sf3)
                Next

                Call gr.DrawString("24時間ABPM平均値 ◎:  SBP/DBP", Font5, Brushes.Black, 40, 340, sf2)

                Call gr.DrawString("昼間血圧平均値   ○:  SBP/DBP", Font5, Brushes.Black, 40, 355, sf2)

                Call gr.DrawString("夜間血圧平均値   ●:  SBP/DBP", Font5, Brushes.Black, 40, 370, sf2)

                'Data
                Dim nSumDayTmSys As Integer
                Dim nSumNightSys As Integer
                Dim nSumDayTmDia As Integer
                Dim nSumNightDia As Integer
                Dim nDayTmSys As Integer
                Dim nHH_D2 As Integer
                Dim nDayTmDia As Integer

                '（起床時刻、就寝時刻）に合わせる
                If _bAdjustTime Then
                    '起床開始時刻
                    sBeginTm = CType(_sRise, DateTime)
                    '就寝終了時刻
                    sEndTm = CType(_sBed, DateTime)

                    If sBeginTm < sEndTm Then
                        nHH_D2 = CInt(DateDiff(DateInterval.Hour, sBeginTm, sEndTm))
                    Else
                        nHH_D2 = CInt(DateDiff(DateInterval.Hour, sEndTm, sBeginTm))
                        nHH_D2 = 24 - nHH_D2
                    End If

                    ' Weighted mean of the day and night means by their spans over 24 hours. With
                    ' day mean 130, night mean 110 and nHH_D2 16: (130 x 16 + 110 x 8) / 24 =
                    ' 123.3, stored as 123. Both bands need readings or the value stays 0.
                    If (tCalcData.nQtyDaytime <> 0) And (tCalcData.nQtyNight <> 0) Then
                        nSumDayTmSys = CInt(((tCalcData.nSumDayTmSys / tCalcData.nQtyDaytime * nHH_D2) + (tCalcData.nSumNightSys / tCalcData.nQtyNight * (24 - nHH_D2))) / 24)
                        nSumDayTmDia = CInt(((tCalcData.nSumDayTmDia / tCalcData.nQtyDaytime * nHH_D2) + (tCalcData.nSumNightDia / tCalcData.nQtyNight * (24 - nHH_D2))) / 24)
                    End If

                Else
                    'Short window(13/5固定)
                    If (tCalcData.nQtyDaytime <> 0) And (tCalcData.nQtyNight <> 0) Then
                        nSumDayTmSys = CInt(((tCalcData.nSumDayTmSys / tCalcData.nQtyDaytime * 13) + (tCalcData.nSumNightSys / tCalcData.nQtyNight * 5)) / 18)
                        nSumDayTmDia = CInt(((tCalcData.nSumDayTmDia / tCalcData.nQtyDaytime * 13) + (tCalcData.nSumNightDia / tCalcData.nQtyNight * 5)) / 18)
                    End If
                End If

                ' The weighted value is printed only with adjusted times; in fixed mode the text
                ' shows --- but the value is still plotted on chart 1.
                If _bAdjustTime Then
                    Call gr.DrawString(IIf((tCalcData.nQtyDaytime <> 0) And (tCalcData.nQtyNight <> 0), nSumDayTmSys.ToString("##0"), "---"), Font5, Brushes.Black, 260, 340, sf3)
                    Call gr.DrawString(IIf((tCalcData.nQtyDaytime <> 0) And (tCalcData.nQtyNight <> 0), nSumDayTmDia.ToString("##0"), "---"), Font5, Brushes.Black, 286, 340, sf3)
                Else
                    Call gr.DrawString("---", Font5, Brushes.Black, 260, 340, sf3)
                    Call gr.DrawString("---", Font5, Brushes.Black, 286, 340, sf3)
                End If

                Call gr.DrawString("/", Font5, Brushes.Black, 256, 340, sf2)

                If _bAdjustTime Then
                    If (tCalcData.nQtyDaytime <> 0) Then
                        ' Multiplying and dividing by the hour count cancels out, so this is the
                        ' plain daytime mean. nDayTmSys holds the daytime systolic mean and nDayTmDia
                        ' the daytime diastolic mean; both feed chart ②.
                        nDayTmSys = CInt(((tCalcData.nSumDayTmSys / tCalcData.nQtyDaytime * nHH_D2) / nHH_D2))
                        nDayTmDia = CInt(((tCalcData.nSumDayTmDia / tCalcData.nQtyDaytime * nHH_D2) / nHH_D2))
                    End If
                Else
                    If (tCalcData.nQtyDaytime <> 0) Then
                        nDayTmSys = CInt(((tCalcData.nSumDayTmSys / tCalcData.nQtyDaytime * 13) / 13))
                        nDayTmDia = CInt(((tCalcData.nSumDayTmDia / tCalcData.nQtyDaytime * 13) / 13))
                    End If
                End If

                ' --- replaces the daytime mean when no daytime reading was counted.
                Call gr.DrawString(IIf(tCalcData.nQtyDaytime <> 0, nDayTmSys.ToString("##0"), "---"), Font5, Brushes.Black, 260, 355, sf3)
                Call gr.DrawString("/", Font5, Brushes.Black, 256, 355, sf2)
                Call gr.DrawString(IIf(tCalcData.nQtyDaytime <> 0, nDayTmDia.ToString("##0"), "---"), Font5, Brushes.Black, 286, 355, sf3)

                ' The hour factor cancels here too, leaving the plain nighttime mean of the window
                ' readings.
                If _bAdjustTime Then
                    If (tCalcData.nQtyNight <> 0) Then
                        nSumNightSys = CInt(((tCalcData.nSumNightSys / tCalcData.nQtyNight * (24 - nHH_D2)) / (24 - nHH_D2)))
                        nSumNightDia = CInt(((tCalcData.nSumNightDia / tCalcData.nQtyNight * (24 - nHH_D2)) / (24 - nHH_D2)))
                    End If
                Else
                    If (tCalcData.nQtyNight <> 0) Then
                        nSumNightSys = CInt(((tCalcData.nSumNightSys / tCalcData.nQtyNight * 5) / 5))
                        nSumNightDia = CInt(((tCalcData.nSumNightDia / tCalcData.nQtyNight * 5) / 5))
                    End If
                End If

                Call gr.DrawString(IIf(tCalcData.nQtyNight <> 0, nSumNightSys.ToString("##0"), "---"), Font5, Brushes.Black, 260, 370, sf3)
                Call gr.DrawString("/", Font5, Brushes.Black, 256, 370, sf2)
                Call gr.DrawString(IIf(tCalcData.nQtyNight <> 0, nSumNightDia.ToString("##0"), "---"), Font5, Brushes.Black, 286, 370, sf3)

                'Short windowを表示するかどうか
                Call gr.DrawString("昼間･夜間行動分離:" & IIf(_bAdjustTime, "起床･就寝時刻に合わせる。", "Short Window(固定)"), Font5, Brushes.Black, 40, 400, sf2)

                ' Reference pairs printed as text; the same pairs 130/80, 135/85 and 120/75 are
                ' drawn as guide lines by MakeGraph.
                Call gr.DrawLine(pen2, 40, 425, 440, 425)
                Call gr.DrawString("-ABPM基準値-", Font4, Brushes.Black, 60, 430, sf2)
                Call gr.DrawString("①24時間ABPM平均値の正常上限: " & 130.ToString & "/" & 80.ToString & " mmHg", Font4, Brushes.Black, 60, 442, sf2)
                Call gr.DrawString("②JNC VI ガイドライン", Font4, Brushes.Black, 60, 454, sf2)
                Call gr.DrawString("昼間血圧平均値 < " & 135.ToString & "/" & 85.ToString & " mmHg, " & _
                                   "夜間血圧平均値 < " & 120.ToString & "/" & 75.ToString & " mmHg", Font4, Brushes.Black, 80, 466, sf2)
                Call gr.DrawString("③WHO-ISH ガイドライン", Font4, Brushes.Black, 60, 478, sf2)
                Call gr.DrawString("24時間ABPM平均値 < 125/80 mmHg", Font4, Brushes.Black, 80, 490, sf2)

                ' Both charts switch from a 200 to a 300 scale when any of the six plotted values
                ' exceeds 200, so values up to 300 fit on the 90-unit axes.
                Dim bMaxScale As Boolean

                bMaxScale = False

                If nSumDayTmDia > 200 Or nSumDayTmSys > 200 Or nDayTmDia > 200 Or nDayTmSys > 200 Or nSumNightDia > 200 Or nSumNightSys > 200 Then
                    bMaxScale = True
                End If
                'Graph PrintOut
                Call MakeGraph(gr, tCalcData.nQtyDaytime, tCalcData.nQtyNight, bMaxScale, 80, 610, "①", nSumDayTmDia, nSumDayTmSys, "◎")
                Call MakeGraph(gr, tCalcData.nQtyDaytime, tCalcData.nQtyNight, bMaxScale, 260, 610, "②", nDayTmDia, nDayTmSys, "○", nSumNightDia, nSumNightSys, "●")

                Call gr.DrawString("所見", Font5, Brushes.Black, 20, 810, sf2)

                ' Dotted lines form the blank area for written findings.
                pen4.DashStyle = Drawing2D.DashStyle.Dot
                Call gr.DrawLine(pen4, 40, 840, 440, 840)
                Call gr.DrawLine(pen4, 40, 860, 440, 860)
                Call gr.DrawLine(pen4, 40, 890, 440, 890)
                Call gr.DrawLine(pen4, 40, 920, 440, 920)

                Call gr.DrawString("聴診法(SBP/DBP):      /", Font5, Brushes.Black, 60, 900, sf2)

                '病院名
                Call gr.DrawString(tPrHospital.CompanyName, Font6, Brushes.Black, 40, 943, sf2)
                '先生
                Call gr.DrawString(tPrHospital.LastName & " " & tPrHospital.FirstName, Font6, Brushes.Black, 60, 963, sf2)
                '住所
                Call gr.DrawString(tPrHospital.Address, Font4, Brushes.Black, 80, 983, sf2)
                '電話番号
                Call gr.DrawString(tPrHospital.Phone, Font4, Brushes.Black, 80, 998, sf2)
                'Ｅメール
                Call gr.DrawString(tPrHospital.Email, Font4, Brushes.Black, 80, 1013, sf2)

                '計算式
                Call gr.DrawString("24時間ABPM平均値 = (昼間血圧平均値x覚醒時間+夜間血圧平均値x睡眠時間)/24", Font3, Brushes.Black, 20, 1035, sf2)
                Call gr.DrawString("SBP(収縮期血圧),DBP(拡張期血圧),PP(脈圧),PUL(脈拍)", Font3, Brushes.Black, 20, 1047, sf2)

                ' The window once more, used to filter the listing when the one-hour option is
                ' off.
                Dim sBgnTm As DateTime
                Dim sEndTm3 As DateTime
                Dim nIndex As Integer
                Dim nRecCnt As Integer

                If _bRjtOneHour Then
                    '１時間未満は削除する・・・モード
                    'sBgnTm ：計算用測定開始時刻
                    'sEndTm3：計算用測定終了時刻

                    sBgnTm = tPrMeasSubG(LBound(tPrMeasSubG)).MeasDateTime
                    sEndTm3 = tPrMeasSubG(UBound(tPrMeasSubG)).MeasDateTime

                    Call CalcTime(_bRjtOneHour, sBgnTm, sEndTm3)
                Else
                    'データ削除無
                    'sBgnTm ：計算用測定開始時刻
                    'sEndTm3：計算用測定終了時刻

                    sBgnTm = ChgDateFormatToDate(_sStart & ":00", sLang, sArea)
                    sEndTm3 = DateAdd(DateInterval.Hour, Val(_sPeriod), sBgnTm)
                End If

                ' Without the option only rows inside [sBgnTm, sEndTm3) are copied into
                ' tPrMeasSubCC, which grows one element at a time; pages then list that filtered
                ' copy. The copy is made on page 1 and reused by later pages.
                nRecCnt = 0
                If _bRjtOneHour = False Then
                    For nIndex = 0 To UBound(tPrMeasSubC)
                        If sBgnTm <= tPrMeasSubC(nIndex).MeasDateTime And tPrMeasSubC(nIndex).MeasDateTime < sEndTm3 Then
                            ReDim Preserve tPrMeasSubCC(nRecCnt)
                            tPrMeasSubCC(nRecCnt) = tPrMeasSubC(nIndex)
                            nRecCnt += 1
                        End If
                    Next
                End If

                'List out
                If _bRjtOneHour Then
                    ' With the option on the full tPrMeasSubC is listed, and only the marks show
                    ' which rows lie inside the window.
                    Call DrawNumData(gr, tPrMeasSubC, nPrintPage)
                Else
                    Call DrawNumData(gr, tPrMeasSubCC, nPrintPage)
                End If

                ' One page is enough when nPageMax is 1; otherwise the PrintDocument calls the
                ' handler again for page 2.
                If nPrintPage >= nPageMax Then
                    e.HasMorePages = False
                Else
                    e.HasMorePages = True
                End If

            End If

            ' Later pages skip the graph and summaries and only continue the list; DrawNumData
            ' works out from nPrintPage which rows belong on this page.
            If nPrintPage > 1 Then
                '２ページ目以降はリストの出力のみ。
                If _bRjtOneHour Then
                    Call DrawNumData(gr, tPrMeasSubC, nPrintPage)
                Else
                    Call DrawNumData(gr, tPrMeasSubCC, nPrintPage)
                End If
                '印刷ページ数が最大ページ数になったら処理終了
                If nPrintPage >= nPageMax Then
                    e.HasMorePages = False
                Else
                    e.HasMorePages = True
                End If
            End If

            Font3.Dispose()
            Font4.Dispose()
            Font5.Dispose()
            Font6.Dispose()
            sf1.Dispose()
            sf2.Dispose()
            sf3.Dispose()
            pen1.Dispose()
            pen2.Dispose()
            pen3.Dispose()
            pen4.Dispose()
        Catch ex As Exception
            MsgBox("clsPrintInsurance:PrintInsurance_PrintPage:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
        End Try
    End Sub

    ''' <summary>
    ''' Draws one small scatter chart with its origin at nPosX, nPosY: DBP along X, SBP upward, each
    ''' axis 90 units for 0 to nMaxVal. A value v sits 90 x v / nMaxVal from the origin; on the 200
    ''' scale DBP 80 is 36 units right and SBP 130 is 58.5 units up. The marker texts select which
    ''' guide lines and points are drawn; other texts draw only axes and ticks.
    ''' </summary>
    Private Function MakeGraph(ByRef gr As System.Drawing.Graphics, ByVal nQtyDaytime As Integer, ByVal nQtyNight As Integer, ByVal bMaxScale As Boolean, ByVal nPosX As Integer, ByVal nPosY As Integer, _
                               ByVal sSign As String, ByVal nData1X As Integer, ByVal nData1Y As Integer, ByVal sMaker1 As String, _
                               Optional ByVal nData2X As Integer = 0, Optional ByVal nData2Y As Integer = 0, Optional ByVal sMaker2 As String = "") As Boolean

        Try
            Dim pen1 As New Pen(Color.Black, 1)
            Dim pen2 As New Pen(Color.Black, 0.75)
            Dim Font3 As New Font("MS Gothic", 5)
            Dim Font4 As New Font("MS Gothic", 6)
            Dim Font5 As New Font("MS Gothic", 8)
            Dim sf1 As New StringFormat
            Dim sf2 As New StringFormat
            Dim sf3 As New StringFormat
            Dim nMaxVal As Integer
            Dim nPntX As Single
            Dim nPntY As Single

            sf1.Alignment = StringAlignment.Center
            sf2.Alignment = StringAlignment.Far
            sf3.Alignment = StringAlignment.Near

            ' The chart title sits 50 left of and 90 above the origin, beside the top of the Y
            ' axis.
            Call gr.DrawString(sSign, Font5, Brushes.Black, nPosX - 50, nPosY - 90, sf3)

            ' Tick labels every 100: on the 200 scale they fall at 45 and 90 units, on the 300
            ' scale at 30, 60 and 90.
            If bMaxScale = False Then
                'スケールMax 200
                nMaxVal = 200

                'Scaling
                Call gr.DrawString("100", Font4, Brushes.Black, nPosX + 45, nPosY + 3, sf1)
                Call gr.DrawString("200", Font4, Brushes.Black, nPosX + 90, nPosY + 3, sf1)
                Call gr.DrawString("100", Font4, Brushes.Black, nPosX - 20, nPosY - 45 - 5, sf3)
                Call gr.DrawString("200", Font4, Brushes.Black, nPosX - 20, nPosY - 90 - 5, sf3)

                'Xの目盛り線
                nPntX = nPosX + 45
                Call gr.DrawLine(pen1, nPntX, (nPosY - 2), nPntX, (nPosY + 2))
                nPntX = nPosX + 90
                Call gr.DrawLine(pen1, nPntX, (nPosY - 2), nPntX, (nPosY + 2))

                'Yの目盛り線
                nPntY = nPosY - 45
                Call gr.DrawLine(pen1, (nPosX - 2), nPntY, (nPosX + 2), nPntY)
                nPntY = nPosY - 90
                Call gr.DrawLine(pen1, (nPosX - 2), nPntY, (nPosX + 2), nPntY)

            Else
                'スケールMax 300
                nMaxVal = 300

                'Scaling
                Call gr.DrawString("100", Font4, Brushes.Black, nPosX + 30, nPosY + 3, sf1)
                Call gr.DrawString("200", Font4, Brushes.Black, nPosX + 60, nPosY + 3, sf1)
                Call gr.DrawString("300", Font4, Brushes.Black, nPosX + 90, nPosY + 3, sf1)
                Call gr.DrawString("100", Font4, Brushes.Black, nPosX - 20, nPosY - 30 - 5, sf3)
                Call gr.DrawString("200", Font4, Brushes.Black, nPosX - 20, nPosY - 60 - 5, sf3)
                Call gr.DrawString("300", Font4, Brushes.Black, nPosX - 20, nPosY - 90 - 5, sf3)

                'Xの目盛り線
                nPntX = nPosX + 30
                Call gr.DrawLine(pen1, nPntX, (nPosY - 2), nPntX, (nPosY + 2))
                nPntX = nPosX + 60
                Call gr.DrawLine(pen1, nPntX, (nPosY - 2), nPntX, (nPosY + 2))
                nPntX = nPosX + 90
                Call gr.DrawLine(pen1, nPntX, (nPosY - 2), nPntX, (nPosY + 2))

                'Yの目盛り線
                nPntY = nPosY - 30
                Call gr.DrawLine(pen1, (nPosX - 2), nPntY, (nPosX + 2), nPntY)
                nPntY = nPosY - 60
                Call gr.DrawLine(pen1, (nPosX - 2), nPntY, (nPosX + 2), nPntY)
                nPntY = nPosY - 90
                Call gr.DrawLine(pen1, (nPosX - 2), nPntY, (nPosX + 2), nPntY)

            End If

            ' The night guide area is filled before sMaker1 is handled, so the lines and rings
            ' drawn afterwards sit on top of the shading.
            Select Case sMaker2
                Case "●"
                    '夜間血圧基準
                    Dim nHH_D As Single
                    Dim nHH_N As Single

                    'Xline.X1
                    nHH_D = 90 * (75 / nMaxVal)
                    nHH_N = 90 * (120 / nMaxVal)

                    gr.FillRectangle(Brushes.AntiqueWhite, nPosX, nPosY - nHH_N, nHH_D, nHH_N)

                    pen1.DashStyle = Drawing2D.DashStyle.Dot
                    Call gr.DrawLine(pen1, nPosX, nPosY - nHH_N, nPosX + nHH_D, nPosY - nHH_N)
                    Call gr.DrawLine(pen1, nPosX + nHH_D, nPosY - nHH_N, nPosX + nHH_D, nPosY)
                    ' The dash style is set back so the axes and lines drawn later are solid.
                    pen1.DashStyle = Drawing2D.DashStyle.Solid

                    'Scaling
                    nHH_D = nPosX + (90 * (75 / nMaxVal))
                    nHH_N = nPosY - (90 * (120 / nMaxVal))
                    Call gr.DrawString(75.ToString("##0"), Font3, Brushes.Black, nHH_D, nPosY + 12, sf1)
                    Call gr.DrawString(120.ToString("##0"), Font3, Brushes.Black, nPosX - 20, nHH_N - 4, sf2)

                    '夜間ABPM山
                    If nQtyNight <> 0 Then
                        nHH_D = nPosX + (90 * (nData2X / nMaxVal)) - 2.5
                        nHH_N = nPosY - (90 * (nData2Y / nMaxVal)) - 2.5
                        Call gr.FillEllipse(Brushes.Black, nHH_D, nHH_N, 5, 5)
                    End If
            End Select

            Select Case sMaker1
                Case "◎"
                    'ABPM合計
                    Dim nHH_D As Single
                    Dim nHH_N As Single

                    'Xline.X1
                    nHH_D = 90 * (80 / nMaxVal)
                    nHH_N = 90 * (130 / nMaxVal)

                    Call gr.DrawLine(pen1, nPosX + nHH_D, nPosY - nHH_N, nPosX + nHH_D, nPosY)
                    Call gr.DrawLine(pen1, nPosX + nHH_D, nPosY - nHH_N, nPosX, nPosY - nHH_N)

                    'Scaling
                    nHH_D = nPosX + (90 * (80 / nMaxVal))
                    nHH_N = nPosY - (90 * (130 / nMaxVal))
                    Call gr.DrawString(80.ToString("##0"), Font3, Brushes.Black, nHH_D, nPosY + 12, sf1)
                    Call gr.DrawString(130.ToString("##0"), Font3, Brushes.Black, nPosX - 20, nHH_N - 4, sf2)

                    '24時間ABPM山
                    If nQtyDaytime <> 0 And nQtyNight <> 0 Then
                        nHH_D = nPosX + (90 * (nData1X / nMaxVal)) - 2.5
                        nHH_N = nPosY - (90 * (nData1Y / nMaxVal)) - 2.5
                        Call gr.DrawArc(pen2, nHH_D, nHH_N, 5, 5, 0, 360)

                        nHH_D = nPosX + (90 * (nData1X / nMaxVal)) - 1
                        nHH_N = nPosY - (90 * (nData1Y / nMaxVal)) - 1
                        Call gr.DrawArc(pen2, nHH_D, nHH_N, 2, 2, 0, 360)

                    End If
                ' Guide corner at DBP 85 and SBP 135; here nHH_N carries the X offset and nHH_D
                ' the Y offset, the reverse of the other cases. The 85 label is placed 6 units
                ' lower than the 75 label of the night box, which shares chart 2.
                Case "○"
                    'JNC VI ガイドライン/昼間血圧平均値
                    Dim nHH_D As Single
                    Dim nHH_N As Single

                    'Xline.X1
                    nHH_N = 90 * (85 / nMaxVal)
                    nHH_D = 90 * (135 / nMaxVal)

                    Call gr.DrawLine(pen1, nPosX + nHH_N, nPosY - nHH_D, nPosX + nHH_N, nPosY)
                    Call gr.DrawLine(pen1, nPosX + nHH_N, nPosY - nHH_D, nPosX, nPosY - nHH_D)

                    'Scaling
                    nHH_N = nPosX + (90 * (85 / nMaxVal))
                    nHH_D = nPosY - (90 * (135 / nMaxVal))
                    Call gr.DrawString(85.ToString("##0"), Font3, Brushes.Black, nHH_N, nPosY + 18, sf1)
                    Call gr.DrawString(135.ToString("##0"), Font3, Brushes.Black, nPosX - 20, nHH_D - 4, sf2)

                    '昼間ABPM山
                    If nQtyDaytime <> 0 Then
                        nHH_N = nPosX + (90 * (nData1X / nMaxVal)) - 2.5
                        nHH_D = nPosY - (90 * (nData1Y / nMaxVal)) - 2.5
                        Call gr.DrawArc(pen2, nHH_N, nHH_D, 5, 5, 0, 360)
                    End If

            End Select

            ' The axes are drawn last and run 5 units beyond the 90-unit scale.
            Call gr.DrawLine(pen1, nPosX, nPosY, nPosX, nPosY - 95)
            Call gr.DrawLine(pen1, nPosX, nPosY, nPosX + 90 + 5, nPosY)

            Call gr.DrawString("DBP", Font3, Brushes.Black, nPosX + 90 + 10, nPosY + 10, sf3)
            Call gr.DrawString("SBP", Font3, Brushes.Black, nPosX - 25, nPosY - 105, sf3)

            pen1.Dispose()
            pen2.Dispose()
            Font3.Dispose()
            Font4.Dispose()
            Font5.Dispose()
            sf1.Dispose()
            sf2.Dispose()
            sf3.Dispose()

            Return True

        Catch ex As Exception
            MsgBox("clsPrintInsurance:MakeGraph:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Adjusts a start/end pair in place and returns their difference as whole hours in nHH and
    ''' leftover minutes in nMM. With the option on, the start goes up to the next full hour and
    ''' then one more hour, and the end is capped 24 hours later: start 10:20 becomes 12:00, and an
    ''' end two days later becomes 12:00 the next day, giving 24 and 0. A start already on the hour
    ''' only gains the one hour.
    ''' </summary>
    Private Function CalcTime(ByVal _bRjtOneHour As Boolean, _
                              ByRef dtTmp1 As DateTime, _
                              ByRef dtTmp2 As DateTime, _
                              Optional ByRef nHH As Integer = 0, Optional ByRef nMM As Integer = 0, Optional ByVal sPeriod As String = "") As Boolean
        Try

            If _bRjtOneHour Then
                If dtTmp1.Minute <> 0 Then
                    dtTmp1 = DateAdd(DateInterval.Minute, 60 - dtTmp1.Minute, dtTmp1)
                End If

                dtTmp1 = DateAdd(DateInterval.Hour, 1, dtTmp1)
                If dtTmp2 > DateAdd(DateInterval.Hour, 24, dtTmp1) Then
                    dtTmp2 = DateAdd(DateInterval.Hour, 24, dtTmp1)
                End If

            Else
                ' With the option off and a period given, end = start + period hours; with an
                ' empty period both times stay as passed and only the duration is computed.
                If sPeriod <> "" Then
                    dtTmp2 = DateAdd(DateInterval.Hour, Val(sPeriod), dtTmp1)
                End If

            End If

            nHH = CInt(DateDiff(DateInterval.Hour, dtTmp1, dtTmp2))
            nMM = CInt(DateDiff(DateInterval.Minute, dtTmp1, dtTmp2) Mod 60)

            Return True

        Catch ex As Exception
            MsgBox("clsPrintInsurance:CalcTime:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Draws the reading list for one page of tPrMeasSub. Page 1 has one column of up to 100 rows
    ''' at x 474; later pages have up to three columns of 100 rows, 232 units apart from x 10. Each
    ''' row shows number, S/E marks, date and time, SBP, DBP, PP and PUL from the O or K set,
    ''' exclusion and error flags, and an AE or window mark.
    ''' </summary>
    Private Function DrawNumData(ByRef gr As System.Drawing.Graphics, ByVal tPrMeasSub() As tMeasSub, ByVal nPrintPage As Integer) As Boolean

        Dim Font1 As Font
        Dim Font2 As Font
        Dim Line As Integer
        Dim nCnt As Integer
        Dim nListStart As Integer

        Dim nEndPos As Integer
        Dim nStartPos As Integer

        '対象とする測定値用状態変数
        Dim bModeOsc As Boolean

        Dim nErrorCode As Integer
        Dim nCnt2, nNoDat As Integer
        Dim sDatNo As String

        'View Setting
        Dim sf1 As StringFormat
        Dim sf2 As StringFormat
        Dim sf3 As StringFormat

        Try

            '再初期化
            Font1 = New Font("MS Gothic", 6)
            Font2 = New Font("MS Gothic", 7)
            sf1 = New StringFormat
            sf3 = New StringFormat
            sf2 = New StringFormat

            ' ModeKorO 1 or 2 lists O values and any other mode K values, the same rule CalcData
            ' uses.
            bModeOsc = IIf(tPrGraphStd.ModeKorO = 1 Or tPrGraphStd.ModeKorO = 2, True, False)

            '何個目から処理を行うかを決定
            sDatNo = ""
            nNoDat = -1

            Static bBefAfterFlg As Boolean = False
            If nPrintPage = 1 Then bBefAfterFlg = False

            sf1.Alignment = StringAlignment.Far
            sf3.Alignment = StringAlignment.Near
            sf2.Alignment = StringAlignment.Near

            'Data out

            'Posnum検索
            nNoDat = UBound(tPrMeasSub)

            Dim sBgnTm As DateTime
            Dim sEndTm2 As DateTime
            Dim nIndex As Integer

            If _bRjtOneHour Then
                '１時間未満は削除する・・・モード
                'sBgnTm：計算用測定開始時刻
                'sEndTm2  ：計算用測定終了時刻

                sBgnTm = tPrMeasSubG(LBound(tPrMeasSubG)).MeasDateTime
                sEndTm2 = tPrMeasSubG(UBound(tPrMeasSubG)).MeasDateTime

                Call CalcTime(_bRjtOneHour, sBgnTm, sEndTm2)
            Else
                'データ削除無
                'sBgnTm：計算用測定開始時刻
                'sEndTm2  ：計算用測定終了時刻

                sBgnTm = ChgDateFormatToDate(_sStart & ":00", sLang, sArea)
                sEndTm2 = DateAdd(DateInterval.Hour, Val(_sPeriod), sBgnTm)
            End If

            ' Same one-minute widening as on page 1, so a reading stamped exactly at the window
            ' end still gets the | mark in the test further down.
            If DateDiff(DateInterval.Hour, sBgnTm, sEndTm2) >= 24 Then
                sEndTm2 = sEndTm2
            Else
                sEndTm2 = DateAdd(DateInterval.Minute, 1, sEndTm2)
            End If

            ' The first row at or after sEndTm2 ends the search and the row before it gets E; if
            ' row 0 is already past the end, nNoDat becomes -1 and no E is drawn.
            For nIndex = LBound(tPrMeasSub) To UBound(tPrMeasSub)
                If sEndTm2 <= tPrMeasSub(nIndex).MeasDateTime Then
                    nNoDat = nIndex - 1
                    Exit For
                End If
            Next

            '【改頁】
            Select Case nPrintPage
                Case 1
                    nListStart = 0
                Case Is > 1
                    Line = (tPrMeasSub.Length - 100 - 300 * (nPrintPage - 2)) \ 300
                    If Line > 0 Then
                        nListStart = 2
                    Else
                        ' Fewer than 300 rows left: one column per started 100, e.g. a 250-row
                        ' list leaves 150 on page 2, 150 \ 100 = 1, two columns holding rows 100
                        ' to 249.
                        nListStart = (tPrMeasSub.Length - 100 - 300 * (nPrintPage - 2)) \ 100
                        If nListStart > 0 Then
                            nListStart = CInt(nListStart + IIf(((tPrMeasSub.Length - 100 - 300 * nListStart) Mod 100) > 0, 1, 0))
                        End If
                    End If
            End Select


            '【行単位】
            '１行に100データ
            For nCnt = 0 To nListStart

                ' Line is reused here as the x position of the column.
                If nPrintPage = 1 Then
                    Line = 474
                Else
                    Line = 232 * nCnt + 10
                End If

                '【列単位】
                '100単位で区切り１行に纏め
                Select Case nPrintPage
                    ' Row range of the column: page 1 is rows 0 to 99 or fewer, and on page p
                    ' column c starts at 100 + 300 x (p - 2) + 100 x c, so page 3 column 1 starts
                    ' at row 500; the end is clipped to the last index.
                    Case 1
                        nStartPos = 0
                        nEndPos = CInt(IIf((tPrMeasSub.Length >= 100), 99, UBound(tPrMeasSub)))
                    Case Is > 1
                        nStartPos = 100 + 300 * (nPrintPage - 2) + 100 * nCnt
                        nEndPos = 100 + 300 * (nPrintPage - 2) + 100 * (nCnt + 1) - 1
                        If nEndPos > UBound(tPrMeasSub) Then
                            nEndPos = UBound(tPrMeasSub)
                        End If
                End Select

                '描画
                Call gr.DrawString("№", Font2, Brushes.Black, Line, 120, sf3)
                Call gr.DrawString("DATE", Font2, Brushes.Black, Line + 18, 120, sf3)
                Call gr.DrawString("TIME", Font2, Brushes.Black, Line + 74, 120, sf3)
                Call gr.DrawString("SBP", Font2, Brushes.Black, Line + 105, 120, sf3)
                Call gr.DrawString("DBP", Font2, Brushes.Black, Line + 125, 120, sf3)
                Call gr.DrawString("PP", Font2, Brushes.Black, Line + 150, 120, sf3)
                Call gr.DrawString("PUL", Font2, Brushes.Black, Line + 165, 120, sf3)
                Call gr.DrawString("AE", Font2, Brushes.Black, Line + 202, 120, sf3)

                For nCnt2 = nStartPos To nEndPos
                    'エラー
                    nErrorCode = CInt(IIf(bModeOsc, Val(tPrMeasSub(nCnt2).OError), Val(tPrMeasSub(nCnt2).KError)))

                    ' Rows are 9 units apart from y 129, just below the header at 120; the number
                    ' shown is the index plus one.
                    Call gr.DrawString((nCnt2 + 1).ToString("###0"), Font2, Brushes.Black, Line + 12, 129 + 9 * (nCnt2 - nStartPos), sf1)

                    ' bBefAfterFlg is Static and cleared on page 1, so once the S has been drawn it
                    ' stays set for later pages. Only the first row at or after the window start gets the S.
                    If bBefAfterFlg = False And sBgnTm <= tPrMeasSub(nCnt2).MeasDateTime Then
                        Call gr.DrawString("S", Font2, Brushes.Black, Line + 20, 129 + 9 * (nCnt2 - nStartPos), sf1)
                        bBefAfterFlg = True
                    End If
                    'End
                    If nNoDat <> -1 Then
                        If nCnt2 = nNoDat Then
                            Call gr.DrawString("E", Font2, Brushes.Black, Line + 20, 129 + 9 * (nCnt2 - nStartPos), sf1)
                        End If
                    End If
                    'Data print
                    Call gr.DrawString(tPrMeasSub(nCnt2).MeasDateTime.ToString("yyyy/MM/dd HH:mm"), Font2, Brushes.Black, Line + 18, 129 + 9 * (nCnt2 - nStartPos), sf3)
                    ' Any non-zero error code replaces all four values of the row with ---.
                    Call gr.DrawString(IIf(nErrorCode <> 0, "---", CType(IIf(bModeOsc, tPrMeasSub(nCnt2).OSys, tPrMeasSub(nCnt2).KSys), String)), Font2, Brushes.Black, Line + 124, 129 + 9 * (nCnt2 - nStartPos), sf1)
                    Call gr.DrawString(IIf(nErrorCode <> 0, "---", CType(IIf(bModeOsc, tPrMeasSub(nCnt2).ODia, tPrMeasSub(nCnt2).KDia), String)), Font2, Brushes.Black, Line + 144, 129 + 9 * (nCnt2 - nStartPos), sf1)
                    Call gr.DrawString(IIf(nErrorCode <> 0, "---", CType(IIf(bModeOsc, tPrMeasSub(nCnt2).OPp, tPrMeasSub(nCnt2).KPp), String)), Font2, Brushes.Black, Line + 164, 129 + 9 * (nCnt2 - nStartPos), sf1)
                    Call gr.DrawString(IIf(nErrorCode <> 0, "---", CType(IIf(bModeOsc, tPrMeasSub(nCnt2).OPul, tPrMeasSub(nCnt2).KPul), String)), Font2, Brushes.Black, Line + 184, 129 + 9 * (nCnt2 - nStartPos), sf1)

                    '排除
                    Dim sErrCode As String

                    ' Flag text: * for an excluded row, then E and the hexadecimal error code,
                    ' e.g. code 26 prints E1A.
                    sErrCode = CType(IIf((tPrMeasSub(nCnt2).Exclude = True), "*", " "), String)
                    sErrCode &= CType(IIf(nErrorCode <> 0, "E" & Hex(nErrorCode), "   "), String)
                    Call gr.DrawString(sErrCode, Font2, Brushes.Black, Line + 182, 129 + 9 * (nCnt2 - nStartPos), sf2)

                    'ＡＥの判定
                    If tPrMeasSub(nCnt2).Exclude = False Then
                        If JudgeVal(tPrMeasSub(nCnt2), bModeOsc) = False Then
                            Call gr.DrawString("AE", Font2, Brushes.Black, Line + 202, 129 + 9 * (nCnt2 - nStartPos), sf2)
                        End If
                    End If
                    ' Rows inside the half-open window get a | mark, and rows outside it are
                    ' marked AE in the same place.
                    If sBgnTm <= tPrMeasSub(nCnt2).MeasDateTime And tPrMeasSub(nCnt2).MeasDateTime < sEndTm2 Then
                        Call gr.DrawString("|", Font1, Brushes.Black, Line + 212, 129 + 9 * (nCnt2 - nStartPos), sf2)
                    Else
                        Call gr.DrawString("AE", Font2, Brushes.Black, Line + 202, 129 + 9 * (nCnt2 - nStartPos), sf2)
                    End If


                Next
            Next

            Font1.Dispose()
            Font2.Dispose()
            sf1.Dispose()
            sf2.Dispose()
            sf3.Dispose()

            Return True

        Catch ex As Exception
            MsgBox("clsPrintInsurance:DrawNumData:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
            Return False
        End Try

    End Function

#Region " 集計関額群 "

    '*******************************************************************************
    '     集計関数
    '
    ' ＜機能＞    厚労省ガイドラインに基づく集計
    '
    '             警告：時刻素データは測定毎で更新を行っているが、表示は一括。
    '             　　　→現状、表示上の見直しは行わない。
    '
    ' ＜引数＞    nCalcCnt ：集計件数・・・暫定
    '
    ' ＜戻値＞    True     ：成功
    '             False    ：失敗
    '*******************************************************************************
    Private Function CalcData(Optional ByRef nCalcCnt As Integer = 0) As Boolean

        Try
            Dim nIndex As Integer
            Dim nCntWk As Integer
            Dim bModeOsc As Boolean
            Dim nStartTime As DateTime
            Dim nEndTime As DateTime

            Dim nDayStartTime As DateTime
            Dim nDayEndTime As DateTime
            Dim nNightStartTime As DateTime
            Dim nNightEndTime As DateTime
            Dim nScoreTime As DateTime
            Dim bCalcFlg As Boolean

            '初期化
            tCalcData.Initialize()
            nCalcCnt = 0


            ' Minimum starts at 99999 and maximum at 0, so the first effective value replaces
            ' both.
            For nIndex = LBound(tCalcData.tCalcPart) To UBound(tCalcData.tCalcPart)
                tCalcData.tCalcPart(nIndex).nMax = 0
                tCalcData.tCalcPart(nIndex).nMin = 99999
            Next

            bModeOsc = IIf(tPrGraphStd.ModeKorO = 1 Or tPrGraphStd.ModeKorO = 2, True, False)

            '除外分の測定結果数は集計しない
            For nCntWk = LBound(tPrMeasSubC) To UBound(tPrMeasSubC)
                ' Excluded rows are counted invalid; with _bRjtOneData the others must pass
                ' JudgeVal, otherwise they all count as effective.
                If tPrMeasSubC(nCntWk).Exclude = True Then
                    tCalcData.nQtyInvalidA += 1
                Else
                    If _bRjtOneData Then
                        If JudgeVal(tPrMeasSubC(nCntWk), bModeOsc) = True Then
                            tCalcData.nQtyEffectiveA += 1
                        Else
                            tCalcData.nQtyInvalidA += 1
                        End If
                    Else
                        '情報が無い場合は有効データ
                        tCalcData.nQtyEffectiveA += 1
                    End If

                End If
            Next


            If _bRjtOneHour Then
                '１時間未満は削除する・・・モード
                'nStartTime：計算用測定開始時刻
                'nEndTime  ：計算用測定終了時刻

                nStartTime = tPrMeasSubG(LBound(tPrMeasSubG)).MeasDateTime
                nEndTime = tPrMeasSubG(UBound(tPrMeasSubG)).MeasDateTime

                Call CalcTime(_bRjtOneHour, nStartTime, nEndTime)
            Else
                'データ削除無
                'nStartTime：計算用測定開始時刻
                'nEndTime  ：計算用測定終了時刻

                nStartTime = ChgDateFormatToDate(_sStart & ":00", sLang, sArea)
                nEndTime = DateAdd(DateInterval.Hour, Val(_sPeriod), nStartTime)
            End If

            ' Only with the option on is a window under 24 hours widened by one minute; with a
            ' fixed start and period the end stays exclusive as computed.
            If _bRjtOneHour Then
                If DateDiff(DateInterval.Hour, nStartTime, nEndTime) >= 24 Then
                    nEndTime = nEndTime
                Else
                    nEndTime = DateAdd(DateInterval.Minute, 1, nEndTime)
                End If
            Else
                'データ削除無
            End If

            '昼夜の区切り時間
            If _bAdjustTime = False Then
                '昼間の判定
                '（起床,就寝）時刻設定無し
                nDayStartTime = CType(DAY_S, DateTime)
                nDayEndTime = CType(DAY_E, DateTime)

                '夜間の判定
                '（起床,就寝）時刻設定無し

                nNightStartTime = CType(NIGHT_S, DateTime)
                nNightEndTime = CType(NIGHT_E, DateTime)
            End If

            ' Second pass: only readings in [nStartTime, nEndTime) are considered.
            For nIndex = LBound(tPrMeasSubC) To UBound(tPrMeasSubC)

                '（除外, ＡＥ, JNC VI 全滅除外）
                '集計制限0.00
                If nStartTime <= tPrMeasSubC(nIndex).MeasDateTime And tPrMeasSubC(nIndex).MeasDateTime < nEndTime Then

                    '昼夜データの数え上げ判定
                    If _bAdjustTime = False Then
                        ' Only the time of day is compared: the reading's clock text and the band
                        ' limits go through the same conversion from text, so the date plays no
                        ' part. A reading at 06:30 on any day falls in neither fixed band.
                        nScoreTime = CType(tPrMeasSubC(nIndex).MeasDateTime.ToString("HH:mm:ss"), DateTime)

                        ' Without rise and bed times, readings from 05:00 to 08:00 and from 21:00
                        ' to 24:00 belong to neither band. They are left out of the effective and
                        ' invalid counts and the min, max and mean sums.
                        If (nDayStartTime <= nScoreTime And nScoreTime < nDayEndTime) = False And _
                           (nNightStartTime <= nScoreTime And nScoreTime < nNightEndTime) = False Then
                            nCalcCnt += 1
                            Continue For
                        End If
                    End If

                    'エラーチェック
                    If tPrMeasSubC(nIndex).Exclude = True Then
                        '除外データ
                        tCalcData.nQtyInvalidP += 1
                    Else
                        If _bRjtOneData Then
                            If JudgeVal(tPrMeasSubC(nIndex), bModeOsc) Then
                                '測定結果
                                tCalcData.nQtyEffectiveP += 1
                                bCalcFlg = True
                            Else
                                'AE
                                tCalcData.nQtyInvalidP += 1
                                bCalcFlg = False
                            End If
                        Else
                            '測定結果
                            tCalcData.nQtyEffectiveP += 1
                            bCalcFlg = True
                        End If

                        If bCalcFlg Then
                            '最大・最小・平均計算
                            tCalcData.tCalcPart(0).lnSum += CType(IIf(bModeOsc, tPrMeasSubC(nIndex).OSys, tPrMeasSubC(nIndex).KSys), Long)
                            If CType(IIf(bModeOsc, tPrMeasSubC(nIndex).OSys, tPrMeasSubC(nIndex).KSys), Integer) > tCalcData.tCalcPart(0).nMax Then
                                tCalcData.tCalcPart(0).nMax = CType(IIf(bModeOsc, tPrMeasSubC(nIndex).OSys, tPrMeasSubC(nIndex).KSys), Integer)
                            End If
                            If CType(IIf(bModeOsc, tPrMeasSubC(nIndex).OSys, tPrMeasSubC(nIndex).KSys), Integer) < tCalcData.tCalcPart(0).nMin Then
                                tCalcData.tCalcPart(0).nMin = CType(IIf(bModeOsc, tPrMeasSubC(nIndex).OSys, tPrMeasSubC(nIndex).KSys), Integer)
                            End If

                            tCalcData.tCalcPart(1).lnSum += CType(IIf(bModeOsc, tPrMeasSubC(nIndex).ODia, tPrMeasSubC(nIndex).KDia), Long)
                            If CType(IIf(bModeOsc, tPrMeasSubC(nIndex).ODia, tPrMeasSubC(nIndex).KDia), Integer) > tCalcData.tCalcPart(1).nMax Then
                                tCalcData.tCalcPart(1).nMax = CType(IIf(bModeOsc, tPrMeasSubC(nIndex).ODia, tPrMeasSubC(nIndex).KDia), Integer)
                            End If
                            If CType(IIf(bModeOsc, tPrMeasSubC(nIndex).ODia, tPrMeasSubC(nIndex).KDia), Integer) < tCalcData.tCalcPart(1).nMin Then
                                tCalcData.tCalcPart(1).nMin = CType(IIf(bModeOsc, tPrMeasSubC(nIndex).ODia, tPrMeasSubC(nIndex).KDia), Integer)
                            End If

                            tCalcData.tCalcPart(2).lnSum += CType(IIf(bModeOsc, tPrMeasSubC(nIndex).OPul, tPrMeasSubC(nIndex).KPul), Long)
                            If CType(IIf(bModeOsc, tPrMeasSubC(nIndex).OPul, tPrMeasSubC(nIndex).KPul), Integer) > tCalcData.tCalcPart(2).nMax Then
                                tCalcData.tCalcPart(2).nMax = CType(IIf(bModeOsc, tPrMeasSubC(nIndex).OPul, tPrMeasSubC(nIndex).KPul), Integer)
                            End If
                            If CType(IIf(bModeOsc, tPrMeasSubC(nIndex).OPul, tPrMeasSubC(nIndex).KPul), Integer) < tCalcData.tCalcPart(2).nMin Then
                                tCalcData.tCalcPart(2).nMin = CType(IIf(bModeOsc, tPrMeasSubC(nIndex).OPul, tPrMeasSubC(nIndex).KPul), Integer)
                            End If
                        End If

                    End If
                End If
            Next

            '有効データが無い場合は集計しない
            If tCalcData.nQtyEffectiveP = 0 Then
                ' Exit Function leaves the result at its default False, so PrintInsurance_Print
                ' warns and stops.
                Exit Function
            End If

            '平均の設定
            tCalcData.tCalcPart(0).fAve = CSng(tCalcData.tCalcPart(0).lnSum / tCalcData.nQtyEffectiveP)
            tCalcData.tCalcPart(1).fAve = CSng(tCalcData.tCalcPart(1).lnSum / tCalcData.nQtyEffectiveP)
            tCalcData.tCalcPart(2).fAve = CSng(tCalcData.tCalcPart(2).lnSum / tCalcData.nQtyEffectiveP)

            For nIndex = LBound(tPrMeasSubC) To UBound(tPrMeasSubC)
                '集計制限0.00
                If nStartTime <= tPrMeasSubC(nIndex).MeasDateTime And tPrMeasSubC(nIndex).MeasDateTime < nEndTime Then
                    If tPrMeasSubC(nIndex).Exclude = False Then
                        ' The same selection as the second pass, so the deviations cover exactly
                        ' the readings that formed the mean.
                        If _bRjtOneData = False OrElse JudgeVal(tPrMeasSubC(nIndex), bModeOsc) Then

                            If _bAdjustTime = False Then
                                nScoreTime = CType(tPrMeasSubC(nIndex).MeasDateTime.ToString("HH:mm:ss"), DateTime)
                                If (nDayStartTime <= nScoreTime And nScoreTime < nDayEndTime) = False And _
                                   (nNightStartTime <= nScoreTime And nScoreTime < nNightEndTime) = False Then
                                    Continue For
                                End If
                            End If

                            '偏差平方和の計算
                            tCalcData.tCalcPart(0).fSD += (IIf(bModeOsc, tPrMeasSubC(nIndex).OSys, tPrMeasSubC(nIndex).KSys) - tCalcData.tCalcPart(0).fAve) ^ 2

                            tCalcData.tCalcPart(1).fSD += (IIf(bModeOsc, tPrMeasSubC(nIndex).ODia, tPrMeasSubC(nIndex).KDia) - tCalcData.tCalcPart(1).fAve) ^ 2

                            tCalcData.tCalcPart(2).fSD += (IIf(bModeOsc, tPrMeasSubC(nIndex).OPul, tPrMeasSubC(nIndex).KPul) - tCalcData.tCalcPart(2).fAve) ^ 2
                        End If
                    End If

                Else
                    'データ外
                    '使用せず次のデータへ
                End If
            Next

            ' Sample SD divides by n - 1: for 120, 130 and 140 the squared deviations sum to 200,
            ' 200 / 2 = 100, so SD 10, SE 10 / sqrt 3 = 5.77 and CV 10 / 130 x 100 = 7.69. With
            ' one effective reading all three get NGDATA.
            For nCntWk = LBound(tCalcData.tCalcPart) To UBound(tCalcData.tCalcPart)
                If tCalcData.nQtyEffectiveP > 1 Then
                    tCalcData.tCalcPart(nCntWk).fSD = CSng(Math.Sqrt((tCalcData.tCalcPart(nCntWk).fSD) / (tCalcData.nQtyEffectiveP - 1)))
                    tCalcData.tCalcPart(nCntWk).fSE = CSng(tCalcData.tCalcPart(nCntWk).fSD / (Math.Sqrt(tCalcData.nQtyEffectiveP)))
                    tCalcData.tCalcPart(nCntWk).fCV = tCalcData.tCalcPart(nCntWk).fSD / tCalcData.tCalcPart(nCntWk).fAve * 100
                Else
                    tCalcData.tCalcPart(nCntWk).fSD = NGDATA
                    tCalcData.tCalcPart(nCntWk).fSE = NGDATA
                    tCalcData.tCalcPart(nCntWk).fCV = NGDATA
                End If
            Next

            '昼夜・起床・就寝時間設定
            If _bAdjustTime Then
                '起床開始時刻
                nDayStartTime = CType(_sRise & ":00", DateTime)
                '就寝終了時刻
                nNightStartTime = CType(_sBed & ":00", DateTime)
            Else
                '昼間の判定
                '（起床,就寝）時刻設定無し
                nDayStartTime = CType(DAY_S, DateTime)
                nDayEndTime = CType(DAY_E, DateTime)

                '夜間の判定
                '（起床,就寝）時刻設定無し
                nNightStartTime = CType(NIGHT_S, DateTime)
                nNightEndTime = CType(NIGHT_E, DateTime)
            End If

            'データ全体、昼間、夜間も、SE無し
            '除外分の測定結果は集計に利用しない
            For nIndex = LBound(tPrMeasSubC) To UBound(tPrMeasSubC)
                '集計制限0.00
                If nStartTime <= tPrMeasSubC(nIndex).MeasDateTime And tPrMeasSubC(nIndex).MeasDateTime < nEndTime Then
                    '（除外, ＡＥ, JNC VI 全滅除外）
                    If tPrMeasSubC(nIndex).Exclude = False Then
                        If _bRjtOneData = False OrElse JudgeVal(tPrMeasSubC(nIndex), bModeOsc) Then

                            nScoreTime = CType(tPrMeasSubC(nIndex).MeasDateTime.ToString("HH:mm:ss"), DateTime)

                            'SYS
                            If _bAdjustTime Then
                                ' Rise before bed on the clock: readings from rise up to bed are
                                ' day, all others night. Rise after bed, e.g. rise 07:00 and bed
                                ' 01:00: readings from 01:00 up to 07:00 are night, all others
                                ' day. Each window reading thus lands in one band.
                                If nDayStartTime <= nNightStartTime Then
                                    '昼間の解析
                                    If (nDayStartTime <= nScoreTime And nScoreTime < nNightStartTime) Then
                                        tCalcData.nQtyDaytime += 1
                                        tCalcData.nSumDayTmSys += CType(IIf(bModeOsc, tPrMeasSubC(nIndex).OSys, tPrMeasSubC(nIndex).KSys), Integer)
                                        tCalcData.nSumDayTmDia += CType(IIf(bModeOsc, tPrMeasSubC(nIndex).ODia, tPrMeasSubC(nIndex).KDia), Integer)
                                    Else
                                        '夜間
                                        tCalcData.nQtyNight += 1
                                        tCalcData.nSumNightSys += CType(IIf(bModeOsc, tPrMeasSubC(nIndex).OSys, tPrMeasSubC(nIndex).KSys), Integer)
                                        tCalcData.nSumNightDia += CType(IIf(bModeOsc, tPrMeasSubC(nIndex).ODia, tPrMeasSubC(nIndex).KDia), Integer)
                                    End If
                                Else
                                    '夜間
                                    If (nNightStartTime <= nScoreTime And nScoreTime < nDayStartTime) Then
                                        tCalcData.nQtyNight += 1
                                        tCalcData.nSumNightSys += CType(IIf(bModeOsc, tPrMeasSubC(nIndex).OSys, tPrMeasSubC(nIndex).KSys), Integer)
                                        tCalcData.nSumNightDia += CType(IIf(bModeOsc, tPrMeasSubC(nIndex).ODia, tPrMeasSubC(nIndex).KDia), Integer)

                                    Else
                                        '昼間の解析
                                        tCalcData.nQtyDaytime += 1
                                        tCalcData.nSumDayTmSys += CType(IIf(bModeOsc, tPrMeasSubC(nIndex).OSys, tPrMeasSubC(nIndex).KSys), Integer)
                                        tCalcData.nSumDayTmDia += CType(IIf(bModeOsc, tPrMeasSubC(nIndex).ODia, tPrMeasSubC(nIndex).KDia), Integer)
                                    End If
                                End If
                            Else
                                '昼間の解析
                                If (nDayStartTime <= nScoreTime And nScoreTime < nDayEndTime) Then
                                    tCalcData.nQtyDaytime += 1
                                    tCalcData.nSumDayTmSys += CType(IIf(bModeOsc, tPrMeasSubC(nIndex).OSys, tPrMeasSubC(nIndex).KSys), Integer)
                                    tCalcData.nSumDayTmDia += CType(IIf(bModeOsc, tPrMeasSubC(nIndex).ODia, tPrMeasSubC(nIndex).KDia), Integer)
                                End If
                                '夜間
                                If (nNightStartTime <= nScoreTime And nScoreTime < nNightEndTime) Then
                                    tCalcData.nQtyNight += 1
                                    tCalcData.nSumNightSys += CType(IIf(bModeOsc, tPrMeasSubC(nIndex).OSys, tPrMeasSubC(nIndex).KSys), Integer)
                                    tCalcData.nSumNightDia += CType(IIf(bModeOsc, tPrMeasSubC(nIndex).ODia, tPrMeasSubC(nIndex).KDia), Integer)
                                End If
                            End If

                        End If
                    End If
                Else
                    'データ外
                End If
            Next

            ' Adds the effective and invalid window readings to the ones outside both fixed bands
            ' counted above, so the caller's page count covers every listed row.
            nCalcCnt += tCalcData.nQtyEffectiveP + tCalcData.nQtyInvalidP


            Return True

        Catch ex As Exception
            MsgBox("clsPrintInsurance:CalcData:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
            Return False
        End Try

    End Function

    '*******************************************************************************
    '     判定関数
    '
    ' ＜機能＞    介護ガイドラインに基づく判定
    '
    ' ＜引数＞    IN  tPrMeasSub   ：測定データ (tPrMeasSubG histry save)
    '             IN  bModeOsc     ：True :Oscillo,　False:Korotkoff
    '
    ' ＜戻値＞    True     ：成功
    '             False    ：失敗
    '*******************************************************************************
    Private Function JudgeVal(ByVal tPrMeasSub As tMeasSub, _
                              ByVal bModeOsc As Boolean) As Boolean
        Try

            ' Returns True at once when single-reading rejection is off. Otherwise all four checks
            ' below must hold, on the O or K values chosen by bModeOsc.
            If _bRjtOneData = False Then
                Return True
            End If

            Dim bUpBorder1 As Boolean
            Dim bUpBorder2 As Boolean
            Dim bUpBorder3 As Boolean
            Dim bUpBorder4 As Boolean
            Dim nSys As Integer
            Dim nDia As Integer
            Dim nPp As Integer

            '収縮期圧 70-250
            nSys = CType(IIf(bModeOsc, tPrMeasSub.OSys, tPrMeasSub.KSys), Integer)
            bUpBorder1 = CType(IIf(70 <= nSys And nSys <= 250, True, False), Boolean)

            '拡張期圧 30-130
            nDia = CType(IIf(bModeOsc, tPrMeasSub.ODia, tPrMeasSub.KDia), Integer)
            bUpBorder2 = CType(IIf(30 <= nDia And nDia <= 130, True, False), Boolean)

            '脈圧 20-160
            nPp = CType(IIf(bModeOsc, tPrMeasSub.OPp, tPrMeasSub.KPp), Integer)
            bUpBorder3 = CType(IIf(20 <= nPp And nPp <= 160, True, False), Boolean)

            '拡張期圧が60-150なら脈圧が(0.41×拡張期圧-17)より大きい。
            If (60 <= nDia And nDia <= 150) Then
                bUpBorder4 = CType(IIf(nPp > (0.41 * nDia - 17), True, False), Boolean)
            Else
                bUpBorder4 = True
            End If

            If bUpBorder1 = True And bUpBorder2 = True And bUpBorder3 = True And bUpBorder4 = True Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            MsgBox("clsPrintInsurance:JudgeVal:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
            Return False
        End Try
    End Function
#End Region

#Region "構造体定義"

    ''' <summary>
    ''' A counts cover every reading and P counts only the analysis window; the day and night counts
    ''' and Sys/Dia sums feed the averages on page 1. After Initialize, tCalcPart holds three
    ''' entries for SBP, DBP and pulse, in that order.
    ''' </summary>
    Private Structure typCalcData
        Dim nQtyEffectiveA As Integer
        Dim nQtyInvalidA As Integer
        Dim nQtyEffectiveP As Integer
        Dim nQtyInvalidP As Integer
        Dim nQtyDaytime As Integer
        Dim nQtyNight As Integer
        Dim nSumDayTmSys As Integer
        Dim nSumNightSys As Integer
        Dim nSumDayTmDia As Integer
        Dim nSumNightDia As Integer
        Dim tCalcPart() As typCalcPart

        ''' <summary>
        ''' Recreates the three tCalcPart entries with zero values and clears the counters and sums.
        ''' </summary>
        Sub Initialize()

            ReDim tCalcPart(2)

            Me.nQtyEffectiveA = 0
            Me.nQtyEffectiveP = 0
            Me.nQtyInvalidA = 0
            Me.nQtyInvalidP = 0
            Me.nQtyDaytime = 0
            Me.nQtyNight = 0
            Me.nSumDayTmSys = 0
            Me.nSumNightSys = 0
            Me.nSumDayTmDia = 0
            Me.nSumNightDia = 0
        End Sub

    End Structure

    ''' <summary>
    ''' fSD first collects the sum of squared deviations and is replaced by the standard deviation
    ''' at the end of CalcData; NGDATA in fSD, fSE or fCV means fewer than two effective readings.
    ''' </summary>
    Private Structure typCalcPart
        Dim lnSum As Long
        Dim nMin As Integer
        Dim nMax As Integer
        Dim fAve As Single
        Dim fSD As Single
        Dim fSE As Single
        Dim fCV As Single
    End Structure

#End Region

End Class
