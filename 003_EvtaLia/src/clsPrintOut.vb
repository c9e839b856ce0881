' Builds the printed output for one patient's blood-pressure readings: a multi-page report, a
' compact mini report, and a one-page landscape capture of two graph images. Each entry point
' (Report_PreView, Report_Print, MiniReport_PreView, MiniReport_Print, Graph_Print) follows the
' same steps. It loads rows through objDB into class fields, turns each measurement row into a
' _GraphData entry as _GraphStdVal.ModeKorO selects, works out statistics, and sets iPrintPage and
' iListStart back to zero. It then either hands back the PrintDocument for previewing or calls
' Print. The PrintPage handlers never load data themselves; they draw from those fields and use
' iPrintPage to decide which section belongs on the current page. So an entry point must run
' before every print or preview of its document. The mini report path also splits readings into
' wake and sleep sets, and fills tCalcData through CalcData and CalcDataPart, which
' PrintSummaryPart draws as four summary blocks.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Printing
Imports ControlDB
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType

''' <summary>
''' A designer component that owns the print objects together with every piece of state shared
''' between the entry points and the PrintPage handlers. The handlers read whatever the last entry
''' point left in the fields. One instance therefore serves one job at a time: starting another
''' entry point while a document is still paging replaces tblMeasSub, _GraphData, iPrintPage and the
''' other fields that job is using.
''' </summary>
Public Class clsPrintOut
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Designer constructor. It builds the component through the parameterless constructor, then
    ''' adds it to the container, so the container disposes it together with its owner.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Windows フォーム デザイナ サポートに必要
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' InitializeComponent must run here, because every entry point uses PrintDialog and the
    ''' PrintDocument fields that it creates.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'この呼び出しは、コンポーネント デザイナで必要です。
        InitializeComponent()

    End Sub

    'コンポーネントは、Dispose によるクリーンアップ処理の後始末をします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The designer container is released only on an explicit dispose; the base class is called
        ' in both cases.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'コンポーネント デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャはコンポーネント デザイナで必要です。
    'コンポーネント デザイナを使用して変更します。
    'コード エディタは使わないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.PrintDialog = New System.Windows.Forms.PrintDialog
        Me.PrintReport = New System.Drawing.Printing.PrintDocument
        Me.PrintHardCopy = New System.Drawing.Printing.PrintDocument
        Me.PrintGraph = New System.Drawing.Printing.PrintDocument
        Me.PrintMiniReport = New System.Drawing.Printing.PrintDocument
        '
        'PrintDialog
        '
        Me.PrintDialog.AllowPrintToFile = False
        Me.PrintDialog.ShowHelp = True
        '
        'PrintReport
        '
        Me.PrintReport.DocumentName = "Report"
        '
        'PrintHardCopy
        '
        Me.PrintHardCopy.DocumentName = "Graph Hard Copy"
        '
        'PrintGraph
        '
        Me.PrintGraph.DocumentName = "Report"
        '
        'PrintMiniReport
        '
        Me.PrintMiniReport.DocumentName = "MiniReport"

    End Sub
    ''' <summary>
    ''' One dialog serves all three printing entry points. Each of them assigns its own document's
    ''' PrinterSettings to the dialog just before ShowDialog, so the printer chosen in the dialog is
    ''' the one that document then prints to.
    ''' </summary>
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    ''' <summary>
    ''' Each PrintDocument raises PrintPage once per page, after Print or when a preview renders it,
    ''' and the WithEvents declarations bind those events to the handlers below. PrintHardCopy is
    ''' created here like the others.
    ''' </summary>
    Friend WithEvents PrintReport As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintHardCopy As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintMiniReport As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' InitializeComponent names this document "Report"; Graph_Print renames it to "Graph" before
    ''' every print.
    ''' </summary>
    Friend WithEvents PrintGraph As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Totals for one summary period of the mini report. tCalcData(0) holds the whole measuring
    ''' window (tDataSA), 1 the partial window (tDataSP), 2 the wake readings (tDataSW) and 3 the
    ''' sleep readings (tDataSS). fMaxPrsRate and fMinPrsRate end up as the percentage of valid
    ''' readings whose SYS or DIA is above the limit. fMaxPrsMax/fMaxPrsMin hold the highest and
    ''' lowest SYS, fMinPrsMax/fMinPrsMin the highest and lowest DIA, and the dt fields hold the
    ''' time of each.
    ''' </summary>
    Private Structure typCalcData
        Dim nQtyEffective As Integer
        Dim nQtyInvalid As Integer
        Dim tCalcPart() As typCalcPart
        Dim fMaxPrsRate As Single
        Dim fMinPrsRate As Single
        Dim fMaxPrsMax As Single
        Dim fMinPrsMax As Single
        Dim fMaxPrsMin As Single
        Dim fMinPrsMin As Single
        Dim dtMaxPrsMax As DateTime
        Dim dtMinPrsMax As DateTime
        Dim dtMaxPrsMin As DateTime
        Dim dtMinPrsMin As DateTime
        ''' <summary>
        ''' A structure's array field starts as Nothing, so this must run before CalcDataPart
        ''' touches tCalcPart. It creates four entries, 0 to 3, which CalcDataPart fills with SYS,
        ''' DIA, MAP and PUL in that order.
        ''' </summary>
        Public Sub Initialize()
            ReDim tCalcPart(3)
        End Sub
    End Structure
    ''' <summary>
    ''' Running figures for one value (SYS, DIA, MAP or PUL). fSD first collects the sum of squared
    ''' deviations and only becomes the standard deviation in the last pass of CalcDataPart. fSD,
    ''' fSE and fCV hold NGDATA when fewer than two valid readings exist.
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

    '*****************************************************
    '   Definition
    '*****************************************************
    Private Const _OK As Integer = 0
    ''' <summary>
    ''' Returned by Report_Print and MiniReport_Print when the user cancels the dialog or a required
    ''' table read fails.
    ''' </summary>
    Private Const _NG As Integer = -1
    ''' <summary>
    ''' Marker stored in fSD, fSE and fCV when they cannot be computed. PrintSummaryPart compares
    ''' against it and prints "---" in its place.
    ''' </summary>
    Private Const NGDATA As Integer = -99999
    ''' <summary>
    ''' Columns of the hourly average table. A heading is centred at 55 + table offset + COLnn
    ''' (+ COLnn_HH), and its values end 15 units to the right of that. Table offsets are 0 and 350,
    ''' so every column of the left table stays left of the right one. The _HH offsets leave room
    ''' for the wide "HH:00 - HH:59" text of the first column.
    ''' </summary>
    Private Const COL01 As Integer = 45
    Private Const COL02 As Integer = 70
    Private Const COL03 As Integer = 120
    Private Const COL04 As Integer = 170
    Private Const COL05 As Integer = 220
    Private Const COL06 As Integer = 270
    Private Const COL02_HH As Integer = 50
    Private Const COL03_HH As Integer = 50
    Private Const COL04_HH As Integer = 50
    Private Const COL05_HH As Integer = 50
    Private Const COL06_HH As Integer = 50

    '*****************************************************
    '   Valiables
    '*****************************************************
    Private tblPatient() As clsPatient.tPatient
    ''' <summary>
    ''' Loaded only by Report_PreView and Report_Print. Both PrintPage handlers test it for Nothing
    ''' before drawing the hospital block, so the mini report shows that block only if an earlier
    ''' report run has already loaded the table.
    ''' </summary>
    Private tblHospital() As clsHospital.tHospital
    ''' <summary>
    ''' Read ordered by MeasDateTime, so element 0 is the earliest matching record. That element
    ''' supplies StartAll, PeriodAll, StartPart, PeriodPart and AnalyzeMode to every calculation and
    ''' graph in this class.
    ''' </summary>
    Private tblMeasMain() As clsMeasMain.tMeasMain
    ''' <summary>
    ''' The measurement rows that the entry points copy into _GraphData. The mini report preview
    ''' reads every row of the selected data; the other entry points limit the rows to the StartAll
    ''' window.
    ''' </summary>
    Private tblMeasSub() As clsMeasSub.tMeasSub
    ''' <summary>
    ''' Graph settings from the database, overlaid first by the patient's own limits and then by
    ''' explicit arguments. Its fields choose the axis ranges, the limit values, the K/O mode and
    ''' the print options.
    ''' </summary>
    Private _GraphStdVal As clsGraphStdVal.tGraphStdVal
    ''' <summary>
    ''' One entry per measurement row chosen by ModeKorO, in ID order, carrying either the K or the
    ''' O values of that row. Both PrintPage handlers read list pages, statistics and graphs from
    ''' this array.
    ''' </summary>
    Private _GraphData() As clsGraphManager.GraphDrawData
    Private _GraphInfo As clsGraphManager.GraphDrawInfo
    ''' <summary>
    ''' Hourly rows for the averages page. PrintReport_PrintPage takes 24 rows per table from it and
    ''' reads iTime, iNum, iSYS, iDIA, iMAP and iPR.
    ''' </summary>
    Private _AveData() As clsGraphManager.GraphDrawAveData

    ''' <summary>
    ''' Mini report inputs for CalcDataPart. SA holds rows in the whole window, SP holds rows in the
    ''' partial window (filled only when AnalyzeMode is 1), and SW and SS hold the wake and sleep
    ''' readings split by rise and bed time.
    ''' </summary>
    Private tDataSA() As clsMeasSub.tMeasSub
    Private tDataSP() As clsMeasSub.tMeasSub
    Private tDataSW() As clsMeasSub.tMeasSub
    Private tDataSS() As clsMeasSub.tMeasSub

    ''' <summary>
    ''' Axis range lookups, indexed 0 to 2 by the stored settings. For example PrBpPulLo = 1 and
    ''' PrBpPulHi = 2 give a BP axis from 50 to 300. The histogram page ignores the settings and
    ''' takes the first and last entries, which give 0 to 300 and 0 to 60.
    ''' </summary>
    Private BPLo() As Integer = {0, 50, 100}
    Private BPHi() As Integer = {150, 200, 300}
    Private PRLo() As Integer = {0, 50, 100}
    Private PRHi() As Integer = {150, 200, 300}
    Private DPLo() As Integer = {0, 20, 30}
    Private DPHi() As Integer = {20, 40, 60}
    ''' <summary>
    ''' Trend axis length in hours, indexed by PrTmHi. The circadian and HBI pages always take
    ''' DpTm(1) = 24.
    ''' </summary>
    Private DpTm() As Integer = {12, 24, 48}

    Private cmbSpan() As ComboBox
    ''' <summary>
    ''' Page counter. Each PrintPage call adds one before drawing, and every entry point sets it
    ''' back to 0, so the first call draws page 1.
    ''' </summary>
    Private iPrintPage As Integer
    ''' <summary>
    ''' First _GraphData index on the current list page, worked out from iPrintPage on every list
    ''' page.
    ''' </summary>
    Private iListStart As Integer

    ''' <summary>
    ''' Copies of the Graph_Print arguments. The event handler cannot receive arguments, so
    ''' PrintGraph_PrintPage reads them from these fields.
    ''' </summary>
    Private imgTmp1 As System.Drawing.Image
    Private imgTmp2 As System.Drawing.Image
    Private tMeasMain As clsMeasMain.tMeasMain
    Private MeasDate1 As DateTime
    Private MeasDate2 As DateTime
    Private tPatientData As clsPatient.tPatient

    ''' <summary>
    ''' Report section switches: 0 data list, 1 correlation, 2 histogram, 3 circadian rhythm, 4 HBI,
    ''' 5 hourly averages. The preview takes them from _GraphStdVal; Report_Print copies them from
    ''' its bOpt argument.
    ''' </summary>
    Private bgOpt(5) As Boolean
    ''' <summary>
    ''' Rise and bed times as the caller passed them. When the two strings are equal, no wake/sleep
    ''' split is made and the awake limits apply to every reading.
    ''' </summary>
    Private sRiseTime As String = ""
    Private sBedTime As String = ""
    ''' <summary>
    ''' Passed to the trend graph calls. In the mini report it also moves the summary blocks 200
    ''' units further down the first page.
    ''' </summary>
    Private bDpTrend As Boolean = False
    ''' <summary>
    ''' Start of the window as text. MiniReport_PreView stores it reformatted by
    ''' ChgDateFormatToString; the other entry points store the caller's string unchanged. Both
    ''' PrintPage handlers parse it back with ChgDateFormatToDate and add nPeriodAll hours to get
    ''' the end of the window.
    ''' </summary>
    Private sStartDate As String
    Private nPeriodAll As Integer
    Private sStartPart As String
    Private nPeriodPart As Integer

    ''' <summary>
    ''' Four periods, indexed as described on typCalcData. CalcData rebuilds all four on every run.
    ''' </summary>
    Private tCalcData(3) As typCalcData
    '--------------------------------------------------------------------------------
    '   Miniレポート印刷　画面表示までの処理
    '   　印刷データ作成など
    '--------------------------------------------------------------------------------
    Friend Function MiniReport_PreView(ByRef nPageQty As Integer, _
                            ByVal sPatientID As String, _
                            ByVal sRise As String, _
                            ByVal sBed As String, _
                            ByVal sDataID() As String, _
                            Optional ByVal sBpLo As String = "", _
                            Optional ByVal sBpHi As String = "", _
                            Optional ByVal sDpLo As String = "", _
                            Optional ByVal sDpHi As String = "", _
                            Optional ByVal sTmHi As String = "", _
                            Optional ByVal StartDate As String = "", _
                            Optional ByVal StartPart As String = "", _
                            Optional ByVal PeriodPart As Integer = 0, _
                            Optional ByVal PeriodAll As Integer = 0) As System.Drawing.Printing.PrintDocument

        ' Any exception, including a StartDate that CDate cannot convert (an empty string among
        ' them), ends up in the Catch below. It shows a message and the function returns Nothing.
        Try
            ' The date goes through CDate and back to text, so sStartDate ends up in the format
            ' that ChgDateFormatToDate in the PrintPage handler parses.
            sStartDate = ChgDateFormatToString(CDate(StartDate), _
                                                modMain.sLang, _
                                                modMain.sArea, _
                                                True, True, True)
            ' StartPart is optional here; when it is empty, sStartPart keeps the value from the
            ' previous run.
            If StartPart <> "" Then
                sStartPart = ChgDateFormatToString(CDate(StartPart), _
                                                    modMain.sLang, _
                                                    modMain.sArea, _
                                                    True, True, True)
            End If
            nPeriodPart = PeriodPart
            nPeriodAll = PeriodAll
            sRiseTime = sRise
            sBedTime = sBed

            ' With OriginAtMargins and zero margins, the drawing coordinates in
            ' PrintMiniReport_PrintPage are measured from the page corner during preview.
            ' MiniReport_Print sets a left margin of 25 instead.
            PrintMiniReport.OriginAtMargins = True
            PrintMiniReport.DefaultPageSettings.Margins = New Printing.Margins(0, 0, 0, 0)
            PrintMiniReport.DocumentName = "MiniReport"

            '-----------------------------------
            '   各テーブルの読込
            '-----------------------------------
            '   Patient
            Dim nRet As Integer
            Dim strCon As String
            Dim strErr As String
            Dim lcount As Long

            ' Val followed by CLng puts only a whole number into the condition. For example
            ' "12abc" becomes 12, and text with no leading digits becomes 0.
            strCon = "WHERE ID = " & CStr(CLng(Val(sPatientID)))
            nRet = objDB.Patient.GetData(strCon, tblPatient, lcount, strErr)
            ' GetData's result is compared with False, so a failed read returns Nothing quietly,
            ' without a message.
            If nRet = False Then
                Return Nothing
            End If
            If lcount <= 0 Then
                Return Nothing
            End If

            '   GraphStatndardValue
            nRet = objDB.GraphStdVal.GetData(_GraphStdVal, lcount, strErr)
            If nRet = False Then
                Return Nothing
            End If
            ' A patient row with a nonzero TmHi carries its own limits, which replace the stored
            ' defaults. A patient with TmHi = 0 keeps the defaults.
            If Not tblPatient(0).TmHi = 0 Then
                _GraphStdVal.TmHi = tblPatient(0).TmHi
                _GraphStdVal.BpLo = tblPatient(0).BpLo
                _GraphStdVal.BpHi = tblPatient(0).BpHi
                _GraphStdVal.PulLo = tblPatient(0).PulLo
                _GraphStdVal.PulHi = tblPatient(0).PulHi
                _GraphStdVal.DpLo = tblPatient(0).DpLo
                _GraphStdVal.DpHi = tblPatient(0).DpHi
            End If
            ' Explicit arguments override both the defaults and the patient values. Only sTmHi is
            ' tested, so when it is set the other four arguments are used as given; Val turns an
            ' empty one into 0. PulLo and PulHi cannot be overridden here.
            If sTmHi <> "" Then
                _GraphStdVal.TmHi = CInt(Val(sTmHi))
                _GraphStdVal.BpLo = CInt(Val(sBpLo))
                _GraphStdVal.BpHi = CInt(Val(sBpHi))
                _GraphStdVal.DpLo = CInt(Val(sDpLo))
                _GraphStdVal.DpHi = CInt(Val(sDpHi))
            End If
            bDpTrend = _GraphStdVal.PrnDP


            '   Measure Main
            strCon = MakeConditionMain(sDataID) & " ORDER BY MeasDateTime"
            nRet = objDB.MeasMain.GetData(strCon, tblMeasMain, lcount, strErr)
            If nRet = False Then
                Return Nothing
            End If
            If lcount <= 0 Then
                Return Nothing
            End If
            ' A zero PeriodAll would make the window empty, so the run stops with a message and
            ' returns no document.
            If tblMeasMain(0).PeriodAll = 0 Then
                MsgBox(rm.GetString("M1029"), MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, rm.GetString("C2"))
                Return Nothing
            End If


            '-----------------------------------
            '   読み込んだデータを印刷用データに編集
            '-----------------------------------
            '   MeasDataの抜き出し（期間外のデータは除く）
            Dim iLoop As Integer

            Dim strConA As String
            Dim strConP As String

            Dim BedTime As System.DateTime
            Dim RiseTime As System.DateTime
            Dim MeasTime As System.DateTime
            Dim EndDate As DateTime

            ' strCon is the base condition for all three measurement reads below; each read
            ' appends its own time window.
            strCon = MakeConditionForSub(sDataID)

            Dim SWindex As Integer
            Dim SSindex As Integer

            SWindex = 0
            SSindex = 0


            '   Summary Toatal Part
            EndDate = DateAdd(DateInterval.Hour, CDbl(tblMeasMain(0).PeriodAll), tblMeasMain(0).StartAll)
            strConA = " AND (MeasDateTime >= #" & ChgDateFormat(tblMeasMain(0).StartAll, True) & "# AND MeasDateTime < #" & _
                    ChgDateFormat(EndDate, True) & "#)"

            ' Partial Startがある場合
            If tblMeasMain(0).AnalyzeMode = 1 Then
                EndDate = DateAdd(DateInterval.Hour, CDbl(tblMeasMain(0).PeriodPart), tblMeasMain(0).StartPart)
                strConP = " AND (MeasDateTime >= #" & ChgDateFormat(tblMeasMain(0).StartPart, True) & "# AND MeasDateTime < #" & _
                        ChgDateFormat(EndDate, True) & "#)"
            End If

            '   Data for Summary Part Total
            nRet = objDB.MeasSub.GetData(strCon & strConA & " ORDER BY ID", tDataSA, lcount, strErr)
            If nRet = False Then
                MsgBox(strErr, MsgBoxStyle.Critical, rm.GetString("C4"))
                Return Nothing
            End If
            '   Data for Part
            If tblMeasMain(0).AnalyzeMode = 1 Then
                ' The partial read uses only the partial window, not the whole window, so it can
                ' include readings outside StartAll..PeriodAll.
                nRet = objDB.MeasSub.GetData(strCon & strConP & " ORDER BY ID", tDataSP, lcount, strErr)
                If nRet = False Then
                    MsgBox(strErr, MsgBoxStyle.Critical, rm.GetString("C4"))
                    Return Nothing
                End If
            End If

            '   Data For Trend,Correlation,Histo,Circadian,HBI
            nRet = objDB.MeasSub.GetData(strCon & " ORDER BY ID", tblMeasSub, lcount, strErr)
            If nRet = False Then
                MsgBox(strErr, MsgBoxStyle.Critical, rm.GetString("C4"))
                Return Nothing
            End If
            ' With no measurement rows, nothing would be drawn, so no document is returned.
            If lcount <= 0 Then
                Return Nothing
            End If

            '   Assign data for Tred Graph
            ' CopyRowMeasToGraph appends, so an earlier run's entries are dropped first.
            _GraphData = Nothing
            ' ModeKorO selects which rows become graph entries and whether each one takes its K or
            ' O values (True passes O values). Mode 1 takes rows with KorO 2 or 3 as O. Mode 3
            ' takes rows with KorO 1 or 3 as K. Mode 2 takes rows with KorO 2 or 3 as O and rows
            ' with KorO 1 as K. Mode 4 takes rows with KorO 1 or 3 as K and rows with KorO 2 as O.
            ' Any other mode copies nothing. For example, under mode 2 a row with KorO 3 gives one
            ' O entry.
            For iLoop = 0 To tblMeasSub.Length - 1
                Select Case _GraphStdVal.ModeKorO

                    Case 1
                        If tblMeasSub(iLoop).KorO = 2 Or tblMeasSub(iLoop).KorO = 3 Then
                            CopyRowMeasToGraph(True, _GraphData, tblMeasSub(iLoop))
                        End If

                    Case 3
                        If tblMeasSub(iLoop).KorO = 1 Or tblMeasSub(iLoop).KorO = 3 Then
                            CopyRowMeasToGraph(False, _GraphData, tblMeasSub(iLoop))
                        End If

                    Case 2
                        If tblMeasSub(iLoop).KorO = 2 Or tblMeasSub(iLoop).KorO = 3 Then
                            CopyRowMeasToGraph(True, _GraphData, tblMeasSub(iLoop))
                        ElseIf tblMeasSub(iLoop).KorO = 1 Then
                            CopyRowMeasToGraph(False, _GraphData, tblMeasSub(iLoop))
                        End If

                    Case 4
                        If tblMeasSub(iLoop).KorO = 1 Or tblMeasSub(iLoop).KorO = 3 Then
                            CopyRowMeasToGraph(False, _GraphData, tblMeasSub(iLoop))
                        ElseIf tblMeasSub(iLoop).KorO = 2 Then
                            CopyRowMeasToGraph(True, _GraphData, tblMeasSub(iLoop))
                        End If

                    Case Else
                End Select
            Next

            ' Equal strings mean no split, and the wake and sleep arrays are not refilled.
            If sRiseTime <> sBedTime Then
                ' Only the time of day matters: rise and bed are parsed as times, and each reading
                ' is cut down to its "HH:mm:ss" text and parsed back, so all three share the same
                ' date part and compare as times.
                RiseTime = CDate(sRiseTime)
                BedTime = CDate(sBedTime)

                For iLoop = LBound(tblMeasSub) To UBound(tblMeasSub)
                    MeasTime = CDate(tblMeasSub(iLoop).MeasDateTime.ToString("HH:mm:ss"))
                    ' When rise comes before bed, for example 07:00 and 22:00, a reading at 07:00
                    ' counts as wake, 21:59 as wake, and 22:00 or 06:59 as sleep. When rise comes
                    ' after bed, the sleep span is bed up to rise and everything else is wake.
                    If RiseTime < BedTime Then
                        If RiseTime <= MeasTime And MeasTime < BedTime Then
                            ' ReDim Preserve to the running index makes each array exactly as long
                            ' as the number of readings added so far in this loop.
                            ReDim Preserve tDataSW(SWindex)
                            tDataSW(SWindex) = tblMeasSub(iLoop)
                            SWindex = SWindex + 1
                        Else
                            ReDim Preserve tDataSS(SSindex)
                            tDataSS(SSindex) = tblMeasSub(iLoop)
                            SSindex = SSindex + 1
                        End If
                    Else
                        If BedTime <= MeasTime And MeasTime < RiseTime Then
                            ReDim Preserve tDataSS(SSindex)
                            tDataSS(SSindex) = tblMeasSub(iLoop)
                            SSindex = SSindex + 1
                        Else
                            ReDim Preserve tDataSW(SWindex)
                            tDataSW(SWindex) = tblMeasSub(iLoop)
                            SWindex = SWindex + 1
                        End If
                    End If
                Next
            End If

            '-----------------------------------
            '   データの演算
            '   　合計、平均、標準偏差、標準誤差、ドーン等
            '-----------------------------------
            If Not CalcData() Then
                Return Nothing    '2011.06.15
            End If

            '-----------------------------------
            '   印刷ページ数の算出
            '-----------------------------------
            nPageQty = 1 + (tblMeasSub.Length \ 300) + IIf(tblMeasSub.Length Mod 300 = 0, 0, 1)
            ' The handler counts pages from iPrintPage, so it must be set back to 0 before the
            ' document is previewed.
            iPrintPage = 0
            iListStart = 0

            ' The caller previews this document; the preview raises PrintMiniReport_PrintPage once
            ' per page using the fields filled above.
            Return PrintMiniReport

        Catch ex As Exception
            ' After the message, the function ends without a return value, so the caller receives
            ' Nothing.
            MsgBox("clsPrintOut:MiniReport_PreView:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
        End Try

    End Function
    '--------------------------------------------------------------------------------
    '   レポート印刷　画面表示までの処理
    '   　印刷データ作成など
    '--------------------------------------------------------------------------------
    Friend Function Report_PreView(ByRef nPageQty As Integer, _
                            ByVal sPatientID As String, _
                            ByVal sRise As String, _
                            ByVal sBed As String, _
                            ByVal sDataID() As String, _
                            Optional ByVal StartDate As String = "", _
                            Optional ByVal StartPart As String = "", _
                            Optional ByVal PeriodPart As Integer = 0, _
                            Optional ByVal PeriodAll As Integer = 0) As System.Drawing.Printing.PrintDocument

        ' Same loading sequence as the mini report preview, plus the hospital table. Unlike the
        ' mini report, it takes no limit overrides, and the print options come from the stored
        ' settings.
        Try
            ' The start date is kept as the caller's string. PrintReport_PrintPage parses it with
            ' ChgDateFormatToDate, so it must be in the format that function accepts.
            sStartDate = StartDate
            sStartPart = StartPart
            nPeriodPart = PeriodPart
            nPeriodAll = PeriodAll
            sRiseTime = sRise
            sBedTime = sBed

            PrintReport.OriginAtMargins = True
            ' Zero margins for the preview; Report_Print sets a 25-unit left margin for real
            ' printing.
            PrintReport.DefaultPageSettings.Margins = New Printing.Margins(0, 0, 0, 0)
            PrintReport.DocumentName = "Report"

            '-----------------------------------
            '   各テーブルの読込
            '-----------------------------------
            '   Patient
            Dim nRet As Integer
            Dim strCon As String
            Dim strErr As String
            Dim lcount As Long

            strCon = "WHERE ID = " & CStr(CLng(Val(sPatientID)))
            nRet = objDB.Patient.GetData(strCon, tblPatient, lcount, strErr)
            If nRet = False Then
                Return Nothing
            End If
            If lcount <= 0 Then
                Return Nothing
            End If

            '   Hospital
            nRet = objDB.Hospital.GetData(tblHospital, lcount, strErr)
            If nRet = False Then
                Return Nothing
            End If

            '   GraphStatndardValue
            nRet = objDB.GraphStdVal.GetData(_GraphStdVal, lcount, strErr)
            If nRet = False Then
                Return Nothing
            End If
            ' A patient row with nonzero TmHi brings its own limits, which replace the stored
            ' defaults.
            If Not tblPatient(0).TmHi = 0 Then
                _GraphStdVal.TmHi = tblPatient(0).TmHi
                _GraphStdVal.BpLo = tblPatient(0).BpLo
                _GraphStdVal.BpHi = tblPatient(0).BpHi
                _GraphStdVal.PulLo = tblPatient(0).PulLo
                _GraphStdVal.PulHi = tblPatient(0).PulHi
                _GraphStdVal.DpLo = tblPatient(0).DpLo
                _GraphStdVal.DpHi = tblPatient(0).DpHi
            End If

            '   Measure Main
            strCon = MakeConditionMain(sDataID) & " ORDER BY MeasDateTime"
            nRet = objDB.MeasMain.GetData(strCon, tblMeasMain, lcount, strErr)
            If nRet = False Then
                Return Nothing
            End If
            If lcount <= 0 Then
                Return Nothing
            End If

            '   Measure Sub
            Dim tmpStart As DateTime
            Dim tmpEnd As DateTime
            Dim intPeriod As Integer

            ' The window comes from the first measurement row. Its end bound is inclusive here,
            ' while the full summary on page 1 counts readings only in the half-open window from
            ' sStartDate over nPeriodAll hours.
            tmpStart = tblMeasMain(0).StartAll
            intPeriod = tblMeasMain(0).PeriodAll
            tmpEnd = DateAdd(DateInterval.Hour, intPeriod, tmpStart)
            strCon = MakeConditionForSub(sDataID)
            strCon = strCon & " AND (MeasDateTime >= #" & ChgDateFormat(tmpStart, True) & "# AND MeasDateTime <= #" & ChgDateFormat(tmpEnd, True) & "#)"
            strCon = strCon & " ORDER BY ID"
            nRet = objDB.MeasSub.GetData(strCon, tblMeasSub, lcount, strErr)
            If nRet = False Then
                Return Nothing
            End If
            If lcount <= 0 Then
                Return Nothing
            End If

            '-----------------------------------
            '   読み込んだデータを印刷用データに編集
            '-----------------------------------
            '   MeasDataの抜き出し（期間外のデータは除く）
            Dim iLoop As Integer
            ' CopyRowMeasToGraph appends, so an earlier run's entries are dropped first.
            _GraphData = Nothing
            ' Same ModeKorO selection as in MiniReport_PreView: each row gives at most one entry,
            ' with K or O values as the mode and the row's KorO decide.
            For iLoop = 0 To tblMeasSub.Length - 1
                Select Case _GraphStdVal.ModeKorO

                    Case 1
                        If tblMeasSub(iLoop).KorO = 2 Or tblMeasSub(iLoop).KorO = 3 Then
                            CopyRowMeasToGraph(True, _GraphData, tblMeasSub(iLoop))
                        End If

                    Case 3
                        If tblMeasSub(iLoop).KorO = 1 Or tblMeasSub(iLoop).KorO = 3 Then
                            CopyRowMeasToGraph(False, _GraphData, tblMeasSub(iLoop))
                        End If

                    Case 2
                        If tblMeasSub(iLoop).KorO = 2 Or tblMeasSub(iLoop).KorO = 3 Then
                            CopyRowMeasToGraph(True, _GraphData, tblMeasSub(iLoop))
                        ElseIf tblMeasSub(iLoop).KorO = 1 Then
                            CopyRowMeasToGraph(False, _GraphData, tblMeasSub(iLoop))
                        End If

                    Case 4
                        If tblMeasSub(iLoop).KorO = 1 Or tblMeasSub(iLoop).KorO = 3 Then
                            CopyRowMeasToGraph(False, _GraphData, tblMeasSub(iLoop))
                        ElseIf tblMeasSub(iLoop).KorO = 2 Then
                            CopyRowMeasToGraph(True, _GraphData, tblMeasSub(iLoop))
                        End If

                    Case Else
                End Select
            Next

            '-----------------------------------
            '   データの演算（Avg）
            '-----------------------------------
            Call CalcAverages(tblMeasSub, tblMeasMain(0).StartAll, _AveData, _GraphStdVal, _GraphInfo.ExceptionFlag, nPeriodAll)

            '-----------------------------------
            '   印刷オプションの読込
            '-----------------------------------
            bgOpt(0) = _GraphStdVal.PrnDatalist
            bgOpt(1) = _GraphStdVal.PrnCorrelation
            bgOpt(2) = _GraphStdVal.PrnHistogram
            bgOpt(3) = _GraphStdVal.PrnCircadian
            bgOpt(4) = _GraphStdVal.PrnHBI
            bgOpt(5) = _GraphStdVal.PrnAve
            bDpTrend = _GraphStdVal.PrnDP

            '-----------------------------------
            '   印刷ページ数の算出
            '-----------------------------------
            nPageQty = 1 _
                    + IIf(bgOpt(0), (tblMeasSub.Length \ 50) + IIf(tblMeasSub.Length Mod 50 = 0, 0, 1), 0) _
                    + IIf(bgOpt(1), 1, 0) _
                    + IIf(bgOpt(2), 1, 0) _
                    + IIf(bgOpt(3), 1, 0) _
                    + IIf(bgOpt(4), 1, 0) _
                    + IIf(bgOpt(5), 1, 0)

            ' Setting the counters back to zero is what makes a second preview of the same
            ' document start again at page 1.
            iPrintPage = 0
            iListStart = 0

            Return PrintReport

        Catch ex As Exception
            MsgBox("clsPrintOut:Report_Preview:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
        End Try

    End Function

    ''' <summary>
    ''' Appends one entry to GraphData, which is passed ByRef so the caller's array grows by one per
    ''' call. bDspOsc selects the O fields (KorO "O") or the K fields (KorO "K"). bManual is True
    ''' when bit &amp;H10 of the matching Ecode is set. On an exception it shows a message and
    ''' returns False; the callers do not check the result.
    ''' </summary>
    Private Function CopyRowMeasToGraph(ByVal bDspOsc As Boolean, _
                                        ByRef GraphData() As clsGraphManager.GraphDrawData, _
                                        ByVal MeasData As clsMeasSub.tMeasSub) As Boolean
        Try
            ' An array that is still Nothing gets its first element here; every later call grows
            ' it by one, so entries keep the order of the calls.
            If GraphData Is Nothing Then
                ReDim Preserve GraphData(0)
            Else
                ReDim Preserve GraphData(UBound(GraphData) + 1)
            End If

            If bDspOsc = False Then
                GraphData(UBound(GraphData)).dtMeasDate = MeasData.MeasDateTime
                GraphData(UBound(GraphData)).bExclude = MeasData.Exclude
                GraphData(UBound(GraphData)).iSYS = MeasData.KSys
                GraphData(UBound(GraphData)).iDIA = MeasData.KDia
                GraphData(UBound(GraphData)).iMAP = MeasData.KMap
                GraphData(UBound(GraphData)).iPR = MeasData.KPul
                GraphData(UBound(GraphData)).sDP = MeasData.KDP
                GraphData(UBound(GraphData)).iError = CInt(MeasData.KError)
                GraphData(UBound(GraphData)).sComments = MeasData.Comment
                GraphData(UBound(GraphData)).KorO = "K"
                GraphData(UBound(GraphData)).bManual = IIf((MeasData.KEcode And &H10) = &H10, True, False)

            Else
                If bDspOsc = True Then
                    GraphData(UBound(GraphData)).dtMeasDate = MeasData.MeasDateTime
                    GraphData(UBound(GraphData)).bExclude = MeasData.Exclude
                    GraphData(UBound(GraphData)).iSYS = MeasData.OSys
                    GraphData(UBound(GraphData)).iDIA = MeasData.ODia
                    GraphData(UBound(GraphData)).iMAP = MeasData.OMap
                    GraphData(UBound(GraphData)).iPR = MeasData.OPul
                    GraphData(UBound(GraphData)).sDP = MeasData.ODP
                    GraphData(UBound(GraphData)).iError = CInt(MeasData.OError)
                    GraphData(UBound(GraphData)).sComments = MeasData.Comment
                    GraphData(UBound(GraphData)).KorO = "O"
                    GraphData(UBound(GraphData)).bManual = IIf((MeasData.OEcode And &H10) = &H10, True, False)
                End If
            End If
            Return True

        Catch ex As Exception
            MsgBox("clsPrintOut:CopyRowMeasToGraph:" & ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, rm.GetString("C4"))
            Return False
        End Try

    End Function
    '*****************************************************************************************************
    '*   メイングラフキャプチャの印刷
    '*****************************************************************************************************
    Friend Function Graph_Print(ByVal _MeasMain As clsMeasMain.tMeasMain, _
                                ByVal _MeasDate1 As DateTime, _
                                ByVal _MeasDate2 As DateTime, _
                                ByVal _PatientData As clsPatient.tPatient, _
                                ByVal Image1 As Image, _
                                ByVal Image2 As Image) As Integer
        ' Graph_Print returns 0 on every path: cancel returns _OK, and the print and exception
        ' paths end without a return value.
        Try
            '-------------------------------------------------
            '   用紙・プリンタセット
            '-------------------------------------------------
            With PrintGraph
                .OriginAtMargins = True
                ' Landscape with a 30-unit left margin; PrintGraph_PrintPage draws at fixed
                ' coordinates that assume this layout.
                .DefaultPageSettings.Margins = New Printing.Margins(30, 0, 0, 0)
                .DefaultPageSettings.Landscape = True
                .DocumentName = "Graph"
                ' The dialog is given the document's PrinterSettings object itself, so a printer
                ' picked in the dialog is the one PrintGraph prints to.
                PrintDialog.PrinterSettings = .PrinterSettings
            End With

            If PrintDialog.ShowDialog() = DialogResult.Cancel Then
                'キャンセル
                Return _OK

                '-------------------------------------------------
                '   印刷実行
                '-------------------------------------------------
            Else
                ' The handler cannot take parameters, so every value it draws is stored in fields
                ' before Print raises PrintPage.
                imgTmp1 = Image1
                imgTmp2 = Image2
                tMeasMain = _MeasMain
                tPatientData = _PatientData
                MeasDate1 = _MeasDate1
                MeasDate2 = _MeasDate2
                PrintGraph.Print()
            End If

        Catch ex As Exception
            MsgBox("clsPrintOut:Graph_Print:" & ex.Message, _
                MsgBoxStyle.Critical, rm.GetString("C4"))
        End Try

    End Function
    ''' <summary>
    ''' Draws a single page: patient header, the measuring period, two frame lines, and the captured
    ''' images stacked vertically. Image2 is drawn only when it exists and has a nonzero size.
    ''' </summary>
    Private Sub PrintGraph_PrintPage(ByVal sender As System.Object, _
                                     ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
        Handles PrintGraph.PrintPage

        Dim Font1 As New Font("MS Gothic", 14)
        Dim Font2 As New Font("MS Gothic", 12)

        Dim pen05 As Pen
        pen05 = New Pen(Color.Black, 0.5)
        Dim grCapture As Graphics

        grCapture = e.Graphics
        grCapture.DrawString("Patient ID  :", Font1, Brushes.Black, 70, 60)
        grCapture.DrawString("Patient Name:", Font1, Brushes.Black, 70, 80)
        grCapture.DrawString("Measure Date:", Font1, Brushes.Black, 70, 100)

        grCapture.DrawString(tPatientData.KarteNO, Font1, Brushes.Black, 210, 60)
        ' Japanese and Chinese settings put the last name first; every other language puts the
        ' first name first.
        Select Case sLang
            Case "ja", "zh"
                grCapture.DrawString(tPatientData.LastName & " " & _
                               tPatientData.FirstName, Font1, Brushes.Black, 210, 80)
            Case Else
                grCapture.DrawString(tPatientData.FirstName & " " & _
                               tPatientData.LastName, Font1, Brushes.Black, 210, 80)
        End Select

        grCapture.DrawString(ChgDateFormatToString(MeasDate1, sLang, sArea, True, True, False) & " -> " & _
                                 ChgDateFormatToString(MeasDate2, sLang, sArea, True, True, False), Font2, Brushes.Black, 210, 101)

        grCapture.DrawLine(pen05, 60, 120, 1100, 120)
        grCapture.DrawLine(pen05, 60, 760, 1100, 760)

        ' The first image is drawn at its own pixel size from (70, 150); the second starts 300
        ' units lower, at (70, 450).
        grCapture.DrawImage(imgTmp1, 70, 150, imgTmp1.Width, imgTmp1.Height)

        If Not imgTmp2 Is Nothing Then
            ' An image with zero width or height is skipped as well as a missing one.
            If Not imgTmp2.Width = 0 And Not imgTmp2.Height = 0 Then
                grCapture.DrawImage(imgTmp2, 70, 450, imgTmp2.Width, imgTmp2.Height)
            End If
        End If

        ' The capture always fits on one page.
        e.HasMorePages = False

    End Sub
    '**********************************************************
    '   レポート印刷　実行
    '**********************************************************
    Friend Function Report_Print(ByVal sPatientID As String, _
                            ByVal sRise As String, _
                            ByVal sBed As String, _
                            ByVal sDataID() As String, _
                            ByVal bOpt() As Boolean, _
                            ByVal bDP As Boolean, _
                            Optional ByVal sBpLo As String = "", _
                            Optional ByVal sBpHi As String = "", _
                            Optional ByVal sDpLo As String = "", _
                            Optional ByVal sDpHi As String = "", _
                            Optional ByVal sTmHi As String = "", _
                            Optional ByVal StartDate As String = "", _
                            Optional ByVal StartPart As String = "", _
                            Optional ByVal PeriodPart As Integer = 0, _
                            Optional ByVal PeriodAll As Integer = 0) As Integer

        ' Unlike the preview, this entry point shows the print dialog first and loads data only
        ' after the user confirms, so cancelling costs no database reads. It returns _NG on cancel
        ' or on a failed read.
        Try
            sStartDate = StartDate
            sStartPart = StartPart
            nPeriodPart = PeriodPart
            nPeriodAll = PeriodAll
            sRiseTime = sRise
            sBedTime = sBed
            ' The DP trend switch comes from the caller here rather than from the stored settings.
            bDpTrend = bDP

            '------------------------------------------------------------------
            '   用紙・プリンタセット
            '------------------------------------------------------------------
            With PrintReport
                .OriginAtMargins = True
                ' Portrait with a 25-unit left margin for the real print.
                .DefaultPageSettings.Margins = New Printing.Margins(25, 0, 0, 0)
                .DefaultPageSettings.Landscape = False
                .DocumentName = "Report"
            End With
            PrintDialog.PrinterSettings = PrintReport.PrinterSettings

            ' Cancelling returns _NG, and no table is read.
            If PrintDialog.ShowDialog() = DialogResult.Cancel Then
                'キャンセル
                Return _NG
            End If

            '-----------------------------------
            '   各テーブルの読込
            '-----------------------------------
            '   Patient
            Dim nRet As Integer
            Dim strCon As String
            Dim strErr As String
            Dim lcount As Long

            strCon = "WHERE ID = " & CStr(CLng(Val(sPatientID)))
            nRet = objDB.Patient.GetData(strCon, tblPatient, lcount, strErr)
            If nRet = False Then
                Return _NG
            End If
            If lcount <= 0 Then
                Return _NG
            End If

            '   Hospital
            nRet = objDB.Hospital.GetData(tblHospital, lcount, strErr)
            If nRet = False Then
                Return _NG
            End If

            '   GraphStatndardValue
            nRet = objDB.GraphStdVal.GetData(_GraphStdVal, lcount, strErr)
            If nRet = False Then
                Return _NG
            End If
            If Not tblPatient(0).TmHi = 0 Then
                _GraphStdVal.TmHi = tblPatient(0).TmHi
                _GraphStdVal.BpLo = tblPatient(0).BpLo
                _GraphStdVal.BpHi = tblPatient(0).BpHi
                _GraphStdVal.PulLo = tblPatient(0).PulLo
                _GraphStdVal.PulHi = tblPatient(0).PulHi
                _GraphStdVal.DpLo = tblPatient(0).DpLo
                _GraphStdVal.DpHi = tblPatient(0).DpHi
            End If
            ' Caller values win over both the stored and the patient limits; only sTmHi decides
            ' whether they are used.
            If sTmHi <> "" Then
                _GraphStdVal.TmHi = CInt(Val(sTmHi))
                _GraphStdVal.BpLo = CInt(Val(sBpLo))
                _GraphStdVal.BpHi = CInt(Val(sBpHi))
                _GraphStdVal.DpLo = CInt(Val(sDpLo))
                _GraphStdVal.DpHi = CInt(Val(sDpHi))
            End If

            '-----------------------------------
            '   Measure Main
            '-----------------------------------
            strCon = MakeConditionMain(sDataID) & " ORDER BY MeasDateTime"
            nRet = objDB.MeasMain.GetData(strCon, tblMeasMain, lcount, strErr)
            If nRet = False Then
                Return _NG
            End If
            If lcount <= 0 Then
                Return _NG
            End If

            '   SQL文編集
            strCon = MakeConditionForSub(sDataID)
            '   全体表示の期間取得
            Dim tmpStart As DateTime
            Dim intPeriod As Integer
            Dim tmpEnd As DateTime

            tmpStart = tblMeasMain(0).StartAll
            intPeriod = tblMeasMain(0).PeriodAll
            tmpEnd = DateAdd(DateInterval.Hour, intPeriod, tmpStart)
            ' The window covers StartAll through StartAll + PeriodAll hours, with the end bound
            ' inclusive.
            strCon = MakeConditionForSub(sDataID) & " AND (MeasDateTime >= #" & ChgDateFormat(tmpStart, True) & "# AND MeasDateTime <= #" & ChgDateFormat(tmpEnd, True) & "#)"

            strCon = strCon & " ORDER BY ID"
            nRet = objDB.MeasSub.GetData(strCon, tblMeasSub, lcount, strErr)
            If nRet = False Then
                Return _NG
            End If
            If lcount <= 0 Then
                ' No measurement rows ends the function without printing; it returns the default
                ' value 0.
                Exit Function
            End If

            '--------------------------------------------------
            '   読み込んだデータを印刷用データに編集
            '--------------------------------------------------
            '   MeasDataの抜き出し（期間外のデータは除く）
            Dim iLoop As Integer
            ' CopyRowMeasToGraph appends, so an earlier run's entries are dropped first.
            _GraphData = Nothing
            ' Same ModeKorO selection as in the preview entry points.
            For iLoop = 0 To tblMeasSub.Length - 1
                Select Case _GraphStdVal.ModeKorO

                    Case 1
                        If tblMeasSub(iLoop).KorO = 2 Or tblMeasSub(iLoop).KorO = 3 Then
                            CopyRowMeasToGraph(True, _GraphData, tblMeasSub(iLoop))
                        End If

                    Case 3
                        If tblMeasSub(iLoop).KorO = 1 Or tblMeasSub(iLoop).KorO = 3 Then
                            CopyRowMeasToGraph(False, _GraphData, tblMeasSub(iLoop))
                        End If

                    Case 2
                        If tblMeasSub(iLoop).KorO = 2 Or tblMeasSub(iLoop).KorO = 3 Then
                            CopyRowMeasToGraph(True, _GraphData, tblMeasSub(iLoop))
                        ElseIf tblMeasSub(iLoop).KorO = 1 Then
                            CopyRowMeasToGraph(False, _GraphData, tblMeasSub(iLoop))
                        End If

                    Case 4
                        If tblMeasSub(iLoop).KorO = 1 Or tblMeasSub(iLoop).KorO = 3 Then
                            CopyRowMeasToGraph(False, _GraphData, tblMeasSub(iLoop))
                        ElseIf tblMeasSub(iLoop).KorO = 2 Then
                            CopyRowMeasToGraph(True, _GraphData, tblMeasSub(iLoop))
                        End If

                    Case Else
                End Select
            Next

            '   印刷オプションの読込
            If Not bgOpt Is Nothing Then
                bgOpt(0) = bOpt(0)
                bgOpt(1) = bOpt(1)
                bgOpt(2) = bOpt(2)
                bgOpt(3) = bOpt(3)
                bgOpt(4) = bOpt(4)
                bgOpt(5) = bOpt(5)
            End If

            '   1-Day Average Table　事前に必要なデータ作成
            If bOpt(5) Then
                Call CalcAverages(tblMeasSub, tblMeasMain(0).StartAll, _AveData, _GraphStdVal, _GraphInfo.ExceptionFlag, nPeriodAll)
            End If

            iPrintPage = 0
            iListStart = 0

            ' Print raises PrintReport_PrintPage for each page, using the fields filled above.
            PrintReport.Print()

        Catch ex As Exception
            MsgBox("clsPrintOut:Report_Print:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
        End Try

    End Function

    '*************************************************************************************************
    '   印刷データファイル作成
    '*************************************************************************************************
    Private Sub PrintReport_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintReport.PrintPage
        ' Static keeps the cancel flag between the separate PrintPage calls of one job.
        Static bCancel As Boolean

        Dim StartDate As DateTime
        Dim EndDate As DateTime

        Dim iLoop As Integer
        Dim iList As Integer
        Dim nCnt As Integer

        Dim RiseTime As DateTime
        Dim BedTime As DateTime

        Dim iLstEd As Integer

        Dim nLnCnt As Integer

        Dim scol As Integer

        Dim CalcScoreLstQty As Integer

        Dim sTmp As String

        ' A new graph manager and PictureBox are created on every page; each graph is drawn into
        ' ctPic and then copied onto the page as an image.
        Dim clsGraph As New clsGraphManager

        Dim ctPic As New PictureBox

        Dim Font1 As New Font("MS Gothic", 12)
        Dim Font2 As New Font("MS Gothic", 10)
        Dim Font3 As New Font("MS Gothic", 9)
        Dim SF1 As New System.Drawing.StringFormat
        Dim SF2 As System.Drawing.StringFormat
        Dim SF3 As New System.Drawing.StringFormat

        SF2 = New System.Drawing.StringFormat()

        Dim pen05 As Pen
        pen05 = New Pen(Color.Black, 0.5)
        Dim pen1 As Pen
        pen1 = New Pen(Color.Black, 1)
        Dim Pen2 As Pen
        Pen2 = New Pen(Color.Black, 0.5)

        Dim nLp As Integer = 0

        Dim SAverage As Integer

        Dim Correlation_P As Integer
        Dim Histogram_P As Integer
        Dim CircadianRhythm_P As Integer
        Dim HBI_P As Integer

        Try

            '-----------------------------------
            '   キャンセルチェック
            '-----------------------------------
            If e.Cancel Then bCancel = True
            If bCancel Then
                e.HasMorePages = False
                If Not fmPreview Is Nothing Then fmPreview.SetMaxPage(iPrintPage)
                ' The cancelled run ends here; the next run of this component prints again.
                bCancel = False
                Exit Sub
            End If

            ' The header and the full summary use the window parsed from sStartDate plus
            ' nPeriodAll hours, not the window from tblMeasMain.
            StartDate = ChgDateFormatToDate(sStartDate, sLang, sArea)
            EndDate = DateAdd(DateInterval.Hour, nPeriodAll, StartDate)

            SF1.Alignment = System.Drawing.StringAlignment.Center
            SF2.Alignment = System.Drawing.StringAlignment.Near
            SF3.Alignment = System.Drawing.StringAlignment.Far

            '----- 2010.07.14
            CalcScoreLstQty = IIf(bgOpt(0), (_GraphData.Length \ 50) + IIf(_GraphData.Length Mod 50 = 0, 0, 1), 0)

            'Page Check Trend,correlation,Histgram,Circadian,HBI,Ave
            If bgOpt(1) = True Then Correlation_P = 1
            If bgOpt(2) = True Then Histogram_P = 1
            If bgOpt(3) = True Then CircadianRhythm_P = 1
            If bgOpt(4) = True Then HBI_P = 1
            If bgOpt(5) = True Then
                SAverage = 1
            End If

            '   コマンドへ出力
            Dim grRep As Graphics
            ' The header block, page number and frame lines are drawn on every page before the
            ' page-specific section.
            grRep = e.Graphics
            grRep.DrawString("Patient ID  :", Font1, Brushes.Black, 50, 60)
            grRep.DrawString("Patient Name:", Font1, Brushes.Black, 50, 80)
            grRep.DrawString("Measure Date:", Font1, Brushes.Black, 50, 100)
            grRep.DrawString("PrintOut    :", Font1, Brushes.Black, 50, 120)


            grRep.DrawString(tblPatient(0).KarteNO, Font1, Brushes.Black, 165, 60)
            Select Case sLang
                Case "ja", "zh"
                    grRep.DrawString(tblPatient(0).LastName & " " & _
                                   tblPatient(0).FirstName, Font1, Brushes.Black, 165, 80)
                Case Else
                    grRep.DrawString(tblPatient(0).FirstName & " " & _
                                   tblPatient(0).LastName, Font1, Brushes.Black, 165, 80)
            End Select

            grRep.DrawString(ChgDateFormatToString(StartDate, sLang, sArea, True, True, False) & " -> " & _
                             ChgDateFormatToString(EndDate, sLang, sArea, True, True, False), Font2, Brushes.Black, 165, 102)

            grRep.DrawString(ChgDateFormatToString(Now(), sLang, sArea, False, False, False), Font2, Brushes.Black, 165, 122)

            ' The hospital block is drawn only when a report entry point has loaded the table.
            If Not tblHospital Is Nothing Then
                grRep.DrawString(tblHospital(0).CompanyName, Font1, Brushes.Black, 500, 62)
                ' Addresses up to 20 characters take one line; a longer address is split after the
                ' twentieth character, and the rest goes on a second line.
                If tblHospital(0).Address.Length <= 20 Then
                    grRep.DrawString(tblHospital(0).Address, Font2, Brushes.Black, 500, 82)
                Else
                    grRep.DrawString(Mid(tblHospital(0).Address, 1, 20), Font2, Brushes.Black, 500, 82)
                    grRep.DrawString(Mid(tblHospital(0).Address, 21, tblHospital(0).Address.Length - 16), Font2, Brushes.Black, 500, 98)
                End If
                If tblHospital(0).Phone.Trim <> "" Then
                    grRep.DrawString("TEL:" & tblHospital(0).Phone, Font2, Brushes.Black, 500, 114)
                End If
                If tblHospital(0).Email.Trim <> "" Then
                    grRep.DrawString("E-Mail:" & tblHospital(0).Email, Font2, Brushes.Black, 500, 128)
                End If
            End If


            ' The counter is raised before the page number is drawn, so the first call prints "- 1
            ' -".
            iPrintPage = iPrintPage + 1

            grRep.DrawString("- " & iPrintPage.ToString & " -", Font2, Brushes.Black, 413, 1100, SF1)
            grRep.DrawLine(pen1, 60, 144, 762, 144)
            grRep.DrawLine(pen1, 60, 1080, 762, 1080)
            '水平線の座標 1インチ&マージン


            If iPrintPage = 1 Then
                'Log Of Mesure Data
                Dim sys_min As Integer = 999
                Dim sys_max As Integer = 0

                Dim dia_min As Integer = 999
                Dim dia_max As Integer = 0

                Dim map_min As Integer = 999
                Dim map_max As Integer = 0

                Dim pul_min As Integer = 999
                Dim pul_max As Integer = 0

                Dim Total_SYS As Integer
                Dim Total_DIA As Integer
                Dim Total_MAP As Integer
                Dim Total_PUL As Integer
                'HpAIS, HpAID, HpSIS, HpSID
                Dim Hp_S As Integer
                Dim Hp_D As Integer
                Dim Ex_cnt As Integer

                Dim ave_sys As Single
                Dim ave_dia As Single
                Dim ave_map As Single
                Dim ave_pul As Single
                Dim sd_sys As Single
                Dim sd_dia As Single
                Dim sd_map As Single
                Dim sd_pul As Single
                Dim se_sys As Single
                Dim se_dia As Single
                Dim se_map As Single
                Dim se_pul As Single
                Dim cv_sys As Single
                Dim cv_dia As Single
                Dim cv_map As Single
                Dim cv_pul As Single

                Dim dateAWSYS As DateTime
                Dim dateSLSYS As DateTime
                Dim dateAWDIA As DateTime
                Dim dateSLDIA As DateTime

                ' Readings in the half-open window are counted in nLp. Excluded readings are
                ' counted in Hp_S and take no part in the figures. Ex_cnt and Hp_D count the valid
                ' readings whose SYS or DIA is above the applicable limit.
                For nCnt = 0 To _GraphData.Length - 1 '2010.06.09
                    If Not (StartDate > _GraphData(nCnt).dtMeasDate Or _GraphData(nCnt).dtMeasDate >= EndDate) Then
                        scol = nCnt
                        If _GraphData(scol).bExclude = False Then
                            ' sys_max starts at 0 and sys_min at 999, so the first valid entry replaces
                            ' both. The same holds for DIA, MAP and PUL.
                            If _GraphData(scol).iSYS > sys_max Then
                                sys_max = _GraphData(scol).iSYS
                                dateSLSYS = _GraphData(scol).dtMeasDate
                            End If

                            If _GraphData(scol).iSYS < sys_min Then
                                sys_min = _GraphData(scol).iSYS
                                dateAWSYS = _GraphData(scol).dtMeasDate
                            End If

                            Total_SYS = Total_SYS + _GraphData(scol).iSYS

                            If _GraphData(scol).iDIA > dia_max Then
                                dia_max = _GraphData(scol).iDIA
                                dateSLDIA = _GraphData(scol).dtMeasDate
                            End If

                            If _GraphData(scol).iDIA < dia_min Then
                                dia_min = _GraphData(scol).iDIA
                                dateAWDIA = _GraphData(scol).dtMeasDate
                            End If

                            Total_DIA = Total_DIA + _GraphData(scol).iDIA

                            If _GraphData(scol).iMAP > map_max Then map_max = _GraphData(scol).iMAP

                            If _GraphData(scol).iMAP < map_min Then map_min = _GraphData(scol).iMAP

                            Total_MAP = Total_MAP + _GraphData(scol).iMAP

                            If _GraphData(scol).iPR > pul_max Then pul_max = _GraphData(scol).iPR

                            If _GraphData(scol).iPR < pul_min Then pul_min = _GraphData(scol).iPR

                            Total_PUL = Total_PUL + _GraphData(scol).iPR


                            ' ":00" is appended, so a time such as "07:00" is parsed as 07:00:00;
                            ' it is parsed again for every reading.
                            If sRiseTime <> "" Then RiseTime = CDate(sRiseTime & ":00")
                            If sBedTime <> "" Then BedTime = CDate(sBedTime & ":00")

                            ' With no rise or bed time, or with both at midnight, every reading is
                            ' checked against the awake limits HpAIS and HpAID.
                            If sRiseTime = "" Or sBedTime = "" Or (BedTime.Hour = 0 And _
                                                                  BedTime.Minute = 0 And _
                                                                  RiseTime.Hour = 0 And _
                                                                  RiseTime.Minute = 0) Then
                                If _GraphData(scol).iSYS > _GraphStdVal.HpAIS Then Ex_cnt = Ex_cnt + 1
                                If _GraphData(scol).iDIA > _GraphStdVal.HpAID Then Hp_D = Hp_D + 1
                            Else
                                ' Only the hour parts are compared, so the minutes of the rise and
                                ' bed times do not affect the split. A bed time after midnight makes
                                ' the awake hours run from rise time across midnight to bed time.
                                If ((RiseTime.Hour <= _GraphData(scol).dtMeasDate.Hour) And _
                                   (_GraphData(scol).dtMeasDate.Hour < BedTime.Hour)) Or _
                                   (RiseTime.Hour > BedTime.Hour And ((RiseTime.Hour <= _GraphData(scol).dtMeasDate.Hour) Or _
                                   (_GraphData(scol).dtMeasDate.Hour < BedTime.Hour))) Then
                                    If _GraphData(scol).iSYS > _GraphStdVal.HpAIS Then Ex_cnt = Ex_cnt + 1
                                    If _GraphData(scol).iDIA > _GraphStdVal.HpAID Then Hp_D = Hp_D + 1
                                Else
                                    If _GraphData(scol).iSYS > _GraphStdVal.HpSIS Then Ex_cnt = Ex_cnt + 1
                                    If _GraphData(scol).iDIA > _GraphStdVal.HpSID Then Hp_D = Hp_D + 1
                                End If
                            End If
                        Else
                            Hp_S = Hp_S + 1
                        End If
                        nLp = nLp + 1
                    End If
                Next
                ' The number of valid readings is nLp - Hp_S. The code works out the mean, the
                ' sample standard deviation (divided by n - 1), SE = SD / √n and CV = SD / mean ×
                ' 100. Example: SYS 120, 130, 140 give mean 130, squared deviations 100 + 0 + 100
                ' = 200, SD = √(200 / 2) = 10, SE = 10 / √3 ≈ 5.77, CV ≈ 7.69 %.
                If nLp - Hp_S <> 0 Then
                    ave_sys = Total_SYS / (nLp - Hp_S)
                    ave_dia = Total_DIA / (nLp - Hp_S)
                    ave_map = Total_MAP / (nLp - Hp_S)
                    ave_pul = Total_PUL / (nLp - Hp_S)
                    'Variance &Stand dev
                    For nCnt = 0 To _GraphData.Length - 1
                        If Not (StartDate > _GraphData(nCnt).dtMeasDate Or _GraphData(nCnt).dtMeasDate >= EndDate) And _GraphData(nCnt).bExclude = False Then
                            sd_sys = sd_sys + ((_GraphData(nCnt).iSYS - ave_sys) ^ 2)
                            sd_dia = sd_dia + ((_GraphData(nCnt).iDIA - ave_dia) ^ 2)
                            sd_map = sd_map + ((_GraphData(nCnt).iMAP - ave_map) ^ 2)
                            sd_pul = sd_pul + ((_GraphData(nCnt).iPR - ave_pul) ^ 2)
                        End If
                    Next
                    'Variance
                    sd_sys = Math.Sqrt(sd_sys / (nLp - Hp_S - 1))
                    sd_dia = Math.Sqrt(sd_dia / (nLp - Hp_S - 1))
                    sd_map = Math.Sqrt(sd_map / (nLp - Hp_S - 1))
                    sd_pul = Math.Sqrt(sd_pul / (nLp - Hp_S - 1))

                    se_sys = sd_sys / Math.Sqrt(nLp - Hp_S)
                    se_dia = sd_dia / Math.Sqrt(nLp - Hp_S)
                    se_map = sd_map / Math.Sqrt(nLp - Hp_S)
                    se_pul = sd_pul / Math.Sqrt(nLp - Hp_S)

                    cv_sys = sd_sys / ave_sys * 100
                    cv_dia = sd_dia / ave_dia * 100
                    cv_map = sd_map / ave_map * 100
                    cv_pul = sd_pul / ave_pul * 100
                End If

                grRep.DrawString("FULL SUMMARY", Font1, Brushes.Black, 413, 172, SF1)

                Dim DatLong As Integer
                ' The stated interval in whole hours, for example 24 for a one-day window. It is
                ' also used as the length of the trend graph's X axis.
                DatLong = CInt(DateDiff(DateInterval.Hour, StartDate, EndDate))

                sTmp = "Time Interval: " & Format(DatLong, "##0") & " hours, "
                sTmp = sTmp & ChgDateFormatToString(StartDate, sLang, sArea, True, True, False)
                sTmp = sTmp & " -> "
                sTmp = sTmp & ChgDateFormatToString(EndDate, sLang, sArea, True, True, False)
                grRep.DrawString(sTmp, Font2, Brushes.Black, 413, 200, SF1)

                grRep.DrawString("VALID READINGS = ", Font2, Brushes.Black, 305, 220)
                grRep.DrawString("EXCLUED READINGS = ", Font2, Brushes.Black, 305, 235)

                grRep.DrawString(Format(nLp - Hp_S, "###0"), Font2, Brushes.Black, 465, 220)

                ' The excluded share is taken over every reading in the window: 3 excluded out of
                ' 60 prints "3 (5.0%)".
                grRep.DrawString(Format(Hp_S, "###0") & " (" & Format((Hp_S / nLp * 100), "##0.0") & "%)", Font2, Brushes.Black, 465, 235)

                grRep.DrawString("SYSTOLIC", Font2, Brushes.Black, 165, 280)
                grRep.DrawString("(mmHg)", Font2, Brushes.Black, 255, 280)

                grRep.DrawString("DIASTOLIC", Font2, Brushes.Black, 165, 295)
                grRep.DrawString("(mmHg)", Font2, Brushes.Black, 255, 295)

                grRep.DrawString("MAP", Font2, Brushes.Black, 165, 310)
                grRep.DrawString("(mmHg)", Font2, Brushes.Black, 255, 310)

                grRep.DrawString("PULSE", Font2, Brushes.Black, 165, 325)
                grRep.DrawString("(BPM)", Font2, Brushes.Black, 255, 325)

                grRep.DrawString("MIN", Font2, Brushes.Black, 360, 265, SF3)
                grRep.DrawString("MEAN", Font2, Brushes.Black, 410, 265, SF3)
                grRep.DrawString("MAX", Font2, Brushes.Black, 460, 265, SF3)
                grRep.DrawString("SD", Font2, Brushes.Black, 510, 265, SF3)
                grRep.DrawString("SE", Font2, Brushes.Black, 560, 265, SF3)
                grRep.DrawString("CV(%)", Font2, Brushes.Black, 620, 265, SF3)

                grRep.DrawString("SYS/DIA Limits:", Font2, Brushes.Black, 260, 355)
                grRep.DrawString("Awake:", Font2, Brushes.Black, 375, 355)
                grRep.DrawString("Sleep:", Font2, Brushes.Black, 375, 370)
                grRep.DrawString("Readings > SYS Limit(s):", Font2, Brushes.Black, 290, 400)
                grRep.DrawString("Readings > DIA Limit(s):", Font2, Brushes.Black, 290, 415)
                grRep.DrawString("mmHg", Font2, Brushes.Black, 380, 445)
                grRep.DrawString("mmHg", Font2, Brushes.Black, 380, 460)
                grRep.DrawString("mmHg", Font2, Brushes.Black, 380, 475)
                grRep.DrawString("mmHg", Font2, Brushes.Black, 380, 490)
                grRep.DrawString("Highest Systolic Value:", Font2, Brushes.Black, 180, 445)
                grRep.DrawString("Lowest  Systolic Value:", Font2, Brushes.Black, 180, 460)
                grRep.DrawString("Highest DiastolicValue:", Font2, Brushes.Black, 180, 475)
                grRep.DrawString("Lowest  DiastolicValue:", Font2, Brushes.Black, 180, 490)

                ' When every entry in the window is excluded, dashes replace all figures.
                If nLp - Hp_S = 0 Then
                    grRep.DrawString("---", Font2, Brushes.Black, 360, 280, SF3)
                    grRep.DrawString("---", Font2, Brushes.Black, 410, 280, SF3)
                    grRep.DrawString("---", Font2, Brushes.Black, 460, 280, SF3)
                    grRep.DrawString("---", Font2, Brushes.Black, 510, 280, SF3)
                    grRep.DrawString("---", Font2, Brushes.Black, 560, 280, SF3)
                    grRep.DrawString("---", Font2, Brushes.Black, 610, 280, SF3)

                    grRep.DrawString("---", Font2, Brushes.Black, 360, 295, SF3)
                    grRep.DrawString("---", Font2, Brushes.Black, 410, 295, SF3)
                    grRep.DrawString("---", Font2, Brushes.Black, 460, 295, SF3)
                    grRep.DrawString("---", Font2, Brushes.Black, 510, 295, SF3)
                    grRep.DrawString("---", Font2, Brushes.Black, 560, 295, SF3)
                    grRep.DrawString("---", Font2, Brushes.Black, 610, 295, SF3)

                    grRep.DrawString("---", Font2, Brushes.Black, 360, 310, SF3)
                    grRep.DrawString("---", Font2, Brushes.Black, 410, 310, SF3)
                    grRep.DrawString("---", Font2, Brushes.Black, 460, 310, SF3)
                    grRep.DrawString("---", Font2, Brushes.Black, 510, 310, SF3)
                    grRep.DrawString("---", Font2, Brushes.Black, 560, 310, SF3)
                    grRep.DrawString("---", Font2, Brushes.Black, 610, 310, SF3)

                    grRep.DrawString("---", Font2, Brushes.Black, 360, 325, SF3)
                    grRep.DrawString("---", Font2, Brushes.Black, 410, 325, SF3)
                    grRep.DrawString("---", Font2, Brushes.Black, 460, 325, SF3)
                    grRep.DrawString("---", Font2, Brushes.Black, 510, 325, SF3)
                    grRep.DrawString("---", Font2, Brushes.Black, 560, 325, SF3)
                    grRep.DrawString("---", Font2, Brushes.Black, 610, 325, SF3)

                    grRep.DrawString("--- / --- mmHg", Font2, Brushes.Black, 425, 355)
                    grRep.DrawString("--- / --- mmHg", Font2, Brushes.Black, 425, 370)
                    grRep.DrawString("--- %", Font2, Brushes.Black, 520, 400, SF3)
                    grRep.DrawString("--- %", Font2, Brushes.Black, 520, 415, SF3)

                    grRep.DrawString("---", Font2, Brushes.Black, 375, 445, SF3)
                    grRep.DrawString("---", Font2, Brushes.Black, 435, 445)

                    grRep.DrawString("---", Font2, Brushes.Black, 375, 460, SF3)
                    grRep.DrawString("---", Font2, Brushes.Black, 435, 460)

                    grRep.DrawString("---", Font2, Brushes.Black, 375, 475, SF3)
                    grRep.DrawString("---", Font2, Brushes.Black, 435, 475)

                    grRep.DrawString("---", Font2, Brushes.Black, 375, 490, SF3)
                    grRep.DrawString("---", Font2, Brushes.Black, 435, 490)
                Else
                    ' Minimum and maximum come from the first pass. The time shown with each
                    ' extreme is taken only on a strict improvement, so ties keep the earliest
                    ' reading.
                    grRep.DrawString(Format(sys_min, "##0"), Font2, Brushes.Black, 360, 280, SF3)
                    grRep.DrawString(Format(ave_sys, "##0"), Font2, Brushes.Black, 410, 280, SF3)
                    grRep.DrawString(Format(sys_max, "##0"), Font2, Brushes.Black, 460, 280, SF3)
                    grRep.DrawString(Format(sd_sys, "##0.00"), Font2, Brushes.Black, 510, 280, SF3)
                    grRep.DrawString(Format(se_sys, "##0.00"), Font2, Brushes.Black, 560, 280, SF3)
                    grRep.DrawString(Format(cv_sys, "##0.00"), Font2, Brushes.Black, 610, 280, SF3)

                    grRep.DrawString(Format(dia_min, "##0"), Font2, Brushes.Black, 360, 295, SF3)
                    grRep.DrawString(Format(ave_dia, "##0"), Font2, Brushes.Black, 410, 295, SF3)
                    grRep.DrawString(Format(dia_max, "##0"), Font2, Brushes.Black, 460, 295, SF3)
                    grRep.DrawString(Format(sd_dia, "##0.00"), Font2, Brushes.Black, 510, 295, SF3)
                    grRep.DrawString(Format(se_dia, "##0.00"), Font2, Brushes.Black, 560, 295, SF3)
                    grRep.DrawString(Format(cv_dia, "##0.00"), Font2, Brushes.Black, 610, 295, SF3)

                    grRep.DrawString(Format(map_min, "##0"), Font2, Brushes.Black, 360, 310, SF3)
                    grRep.DrawString(Format(ave_map, "##0"), Font2, Brushes.Black, 410, 310, SF3)
                    grRep.DrawString(Format(map_max, "##0"), Font2, Brushes.Black, 460, 310, SF3)
                    grRep.DrawString(Format(sd_map, "##0.00"), Font2, Brushes.Black, 510, 310, SF3)
                    grRep.DrawString(Format(se_map, "##0.00"), Font2, Brushes.Black, 560, 310, SF3)
                    grRep.DrawString(Format(cv_map, "##0.00"), Font2, Brushes.Black, 610, 310, SF3)

                    grRep.DrawString(Format(pul_min, "##0"), Font2, Brushes.Black, 360, 325, SF3)
                    grRep.DrawString(Format(ave_pul, "##0"), Font2, Brushes.Black, 410, 325, SF3)
                    grRep.DrawString(Format(pul_max, "##0"), Font2, Brushes.Black, 460, 325, SF3)
                    grRep.DrawString(Format(sd_pul, "##0.00"), Font2, Brushes.Black, 510, 325, SF3)
                    grRep.DrawString(Format(se_pul, "##0.00"), Font2, Brushes.Black, 560, 325, SF3)
                    grRep.DrawString(Format(cv_pul, "##0.00"), Font2, Brushes.Black, 610, 325, SF3)

                    grRep.DrawString(Format(_GraphStdVal.HpAIS, "##0") & " / " & Format(_GraphStdVal.HpAID, "##0") & " mmHg", Font2, Brushes.Black, 425, 355)
                    grRep.DrawString(Format(_GraphStdVal.HpSIS, "##0") & " / " & Format(_GraphStdVal.HpSID, "##0") & " mmHg", Font2, Brushes.Black, 425, 370)

                    ' The shares of readings above the limit are taken over valid readings only:
                    ' 12 of 57 prints 21.1 %.
                    grRep.DrawString(Format((Ex_cnt / (nLp - Hp_S) * 100), "##0.0") & " %", Font2, Brushes.Black, 520, 400, SF3)
                    grRep.DrawString(Format((Hp_D / (nLp - Hp_S) * 100), "##0.0") & " %", Font2, Brushes.Black, 520, 415, SF3)

                    grRep.DrawString(Format(sys_max, "##0"), Font2, Brushes.Black, 375, 445, SF3)
                    grRep.DrawString(ChgDateFormatToString(dateSLSYS, sLang, sArea, True, True, False), Font2, Brushes.Black, 435, 445)

                    grRep.DrawString(Format(sys_min, "##0"), Font2, Brushes.Black, 375, 460, SF3)
                    grRep.DrawString(ChgDateFormatToString(dateAWSYS, sLang, sArea, True, True, False), Font2, Brushes.Black, 435, 460)

                    grRep.DrawString(Format(dia_max, "##0"), Font2, Brushes.Black, 375, 475, SF3)
                    grRep.DrawString(ChgDateFormatToString(dateSLDIA, sLang, sArea, True, True, False), Font2, Brushes.Black, 435, 475)

                    grRep.DrawString(Format(dia_min, "##0"), Font2, Brushes.Black, 375, 490, SF3)
                    grRep.DrawString(ChgDateFormatToString(dateAWDIA, sLang, sArea, True, True, False), Font2, Brushes.Black, 435, 490)
                End If

                ' The trend graph is rendered into a 700 × 450 PictureBox and then copied onto the
                ' page at (50, 580).
                ctPic.Image = Nothing

                ctPic.Width = 700
                ctPic.Height = 450

                _GraphInfo.DrawMode = clsGraphManager.GraphDrawMode.PrintTrend
                If Not _GraphData Is Nothing AndAlso _GraphData.Length > 0 Then
                    ' The X axis starts at the hour of the measuring start and spans DatLong
                    ' hours.
                    _GraphInfo.X1_Low = tblMeasMain(0).StartAll.Hour
                    _GraphInfo.X1_Max = DatLong
                Else
                    _GraphInfo.X1_Low = 0
                    _GraphInfo.X1_Max = DpTm(_GraphStdVal.PrTmHi)
                End If

                ' The Y ranges come from the lookup tables indexed by the stored settings, for
                ' example index 1 gives 50 for the BP lower bound.
                _GraphInfo.Y1_Low = BPLo(_GraphStdVal.PrBpPulLo)
                _GraphInfo.Y1_Max = BPHi(_GraphStdVal.PrBpPulHi)
                _GraphInfo.Y2_Low = DPLo(_GraphStdVal.PrDPLo)
                _GraphInfo.Y2_Max = DPHi(_GraphStdVal.PrDPHi)

                ' The eight limit values are passed in a fixed order: the four Hp values (awake
                ' SYS, awake DIA, sleep SYS, sleep DIA, going by the way the summary uses them)
                ' and then the four Ho values.
                ReDim _GraphInfo.HBISetting(7)
                _GraphInfo.HBISetting(0) = _GraphStdVal.HpAIS
                _GraphInfo.HBISetting(1) = _GraphStdVal.HpAID
                _GraphInfo.HBISetting(2) = _GraphStdVal.HpSIS
                _GraphInfo.HBISetting(3) = _GraphStdVal.HpSID
                _GraphInfo.HBISetting(4) = _GraphStdVal.HoAIS
                _GraphInfo.HBISetting(5) = _GraphStdVal.HoAID
                _GraphInfo.HBISetting(6) = _GraphStdVal.HoSIS
                _GraphInfo.HBISetting(7) = _GraphStdVal.HoSID

                clsGraph.GraphInfo = _GraphInfo

                ' The graph's start label is the first entry's date and hour followed by ":00:00",
                ' so the axis begins on a whole hour.
                clsGraph.GraphDraw_Init(ctPic, sStartDate, sStartPart, nPeriodAll, nPeriodPart, _
                                        sRiseTime, sBedTime, ChgDateFormatToString(_GraphData(0).dtMeasDate, _
                                                                                   sLang, sArea, True, False, False) & ":00:00", True, bDpTrend)

                clsGraph.GraphDraw_Data(ctPic, _GraphData, 0, sStartDate, sStartPart, nPeriodAll, _
                                        nPeriodPart, , , bDpTrend)

                grRep.DrawString("TREND", Font1, Brushes.Black, 413, 560, SF1)
                grRep.DrawImage(ctPic.Image, 50, 580)
                ' Page 1 is the last page only when every optional section is off.
                If bgOpt(0) = True Or bgOpt(1) = True Or _
                    bgOpt(2) = True Or bgOpt(3) = True Or _
                    bgOpt(4) = True Or bgOpt(5) = True Then
                    e.HasMorePages = True
                Else
                    e.HasMorePages = False
                End If
            End If

            ' List pages run from page 2 through page 1 + CalcScoreLstQty.
            If (2 <= iPrintPage And iPrintPage < 2 + CalcScoreLstQty) And bgOpt(0) Then

                grRep.DrawString("BP DATA", Font1, Brushes.Black, 413, 172, SF1)


                grRep.DrawString("No.", Font2, Brushes.Black, 70, 210, SF2)
                grRep.DrawString("DATE", Font2, Brushes.Black, 100, 210, SF2)
                grRep.DrawString("TIME", Font2, Brushes.Black, 182, 210, SF2)
                grRep.DrawString("SYS", Font2, Brushes.Black, 240, 210, SF2)
                grRep.DrawString("DIA", Font2, Brushes.Black, 290, 210, SF2)
                grRep.DrawString("MAP", Font2, Brushes.Black, 340, 210, SF2)
                grRep.DrawString("PUL", Font2, Brushes.Black, 390, 210, SF2)
                grRep.DrawString("DP", Font2, Brushes.Black, 444, 210, SF2)
                grRep.DrawString("STATUS", Font2, Brushes.Black, 492, 210)
                grRep.DrawString("COMMENTS", Font2, Brushes.Black, 560, 210)
                ' Page 2 starts at index 0, page 3 at 50, and so on; the last page stops at the
                ' end of _GraphData. Entries outside the window are skipped, and because nLnCnt is
                ' a local, the remaining rows are packed from the top of each page.
                iListStart = 50 * (iPrintPage - 2)
                If iListStart + 50 < _GraphData.Length Then
                    iLstEd = iListStart + 50 - 1
                Else
                    iLstEd = _GraphData.Length - 1
                End If

                For iList = iListStart To iLstEd
                    If Not (StartDate > _GraphData(iList).dtMeasDate Or _GraphData(iList).dtMeasDate >= EndDate) Then
                        ' The printed number is the position in _GraphData plus one, so skipped
                        ' entries leave gaps in the numbering.
                        grRep.DrawString(Format(iList + 1, "##0"), Font2, Brushes.Black, 86, 230 + (nLnCnt * 15), SF3)

                        grRep.DrawString(ChgDateFormatToString(CDate(_GraphData(iList).dtMeasDate), _
                                                                 sLang, sArea, False, False, False), Font2, _
                        Brushes.Black, 176, 230 + (nLnCnt * 15), SF3)

                        grRep.DrawString(Format(CDate(_GraphData(iList).dtMeasDate), "HH:mm"), Font2, Brushes.Black, 220, 230 + (nLnCnt * 15), SF3)

                        ' A nonzero error code replaces all five values with dashes.
                        If _GraphData(iList).iError = 0 Then
                            grRep.DrawString(Format(_GraphData(iList).iSYS, "##0"), Font2, Brushes.Black, 266, 230 + (nLnCnt * 15), SF3)
                            grRep.DrawString(Format(_GraphData(iList).iDIA, "##0"), Font2, Brushes.Black, 316, 230 + (nLnCnt * 15), SF3)
                            grRep.DrawString(Format(_GraphData(iList).iMAP, "##0"), Font2, Brushes.Black, 366, 230 + (nLnCnt * 15), SF3)
                            grRep.DrawString(Format(_GraphData(iList).iPR, "##0"), Font2, Brushes.Black, 416, 230 + (nLnCnt * 15), SF3)
                            grRep.DrawString(Format(_GraphData(iList).sDP, "#0.0"), Font2, Brushes.Black, 466, 230 + (nLnCnt * 15), SF3)
                        Else
                            grRep.DrawString("---", Font2, Brushes.Black, 266, 230 + (nLnCnt * 15), SF3)
                            grRep.DrawString("---", Font2, Brushes.Black, 316, 230 + (nLnCnt * 15), SF3)
                            grRep.DrawString("---", Font2, Brushes.Black, 366, 230 + (nLnCnt * 15), SF3)
                            grRep.DrawString("---", Font2, Brushes.Black, 416, 230 + (nLnCnt * 15), SF3)
                            grRep.DrawString("---", Font2, Brushes.Black, 466, 230 + (nLnCnt * 15), SF3)
                        End If

                        ' The status text is "E " for a manual reading, then "*" when excluded,
                        ' then K or O, then the error code padded to three places or " - --". A
                        ' manual, included K reading with error 5 prints "E  K E  5".
                        If _GraphData(iList).bManual Then sTmp = "E " Else sTmp = "  "
                        If _GraphData(iList).bExclude Then sTmp = sTmp & "*" Else sTmp = sTmp & " "
                        sTmp = sTmp & _GraphData(iList).KorO

                        If _GraphData(iList).iError <> 0 Then
                            sTmp = sTmp & " E" & Format(_GraphData(iList).iError, "0").PadLeft(3)
                        Else
                            sTmp = sTmp & " - --"
                        End If

                        grRep.DrawString(sTmp, Font2, Brushes.Black, 476, 230 + (nLnCnt * 15))
                        grRep.DrawString(_GraphData(iList).sComments, Font2, Brushes.Black, 560, 230 + (nLnCnt * 15))
                        nLnCnt = nLnCnt + 1

                    End If
                Next


                ' On the last list page, paging continues only if a later section is enabled.
                If iLstEd >= _GraphData.Length - 1 Then
                    If bgOpt(1) = True Or bgOpt(2) = True Or bgOpt(3) = True Or bgOpt(4) = True Or bgOpt(5) = True Then
                        e.HasMorePages = True
                    Else
                        e.HasMorePages = False
                    End If
                Else
                    e.HasMorePages = True
                End If
            End If


            'Correlation

            If iPrintPage = 1 + CalcScoreLstQty + Correlation_P And bgOpt(1) = True Then

                grRep.DrawString("Correlation", Font1, Brushes.Black, 413, 172, SF1)

                ctPic.Image = Nothing

                ctPic.Width = 700
                ctPic.Height = 400

                _GraphInfo.DrawMode = clsGraphManager.GraphDrawMode.Correlation

                _GraphInfo.X1_Low = BPLo(_GraphStdVal.PrBpPulLo)
                _GraphInfo.X1_Max = BPHi(_GraphStdVal.PrBpPulHi)
                _GraphInfo.X2_Low = PRLo(_GraphStdVal.PrBpPulLo)
                _GraphInfo.X2_Max = PRHi(_GraphStdVal.PrBpPulHi)
                _GraphInfo.Y1_Low = BPLo(_GraphStdVal.PrBpPulLo)
                _GraphInfo.Y1_Max = BPHi(_GraphStdVal.PrBpPulHi)
                clsGraph.GraphInfo = _GraphInfo
                clsGraph.Patient = tblPatient

                Dim CalcLastQuantity As Integer
                CalcLastQuantity = 0

                clsGraph.GraphDraw_Init(ctPic)

                ' The first graph is drawn with mode 0 at y = 210. When AnalyzeMode is 1, the same
                ' data is drawn a second time with that mode, 340 units lower.
                clsGraph.GraphDraw_Data(ctPic, _GraphData, 0, ChgDateFormatToString(tblMeasMain(CalcLastQuantity).StartAll, _
                                                                            sLang, sArea, True, True, True), _
                                                     ChgDateFormatToString(tblMeasMain(CalcLastQuantity).StartPart, _
                                                                           sLang, sArea, True, True, True), _
                                                          tblMeasMain(CalcLastQuantity).PeriodAll, _
                                                          tblMeasMain(CalcLastQuantity).PeriodPart, _
                                                          sRiseTime, sBedTime)

                grRep.DrawImage(ctPic.Image, 50, 210)

                ctPic.Image = Nothing

                If tblMeasMain(CalcLastQuantity).AnalyzeMode = 1 Then

                    clsGraph.GraphDraw_Init(ctPic)

                    clsGraph.GraphDraw_Data(ctPic, _GraphData, tblMeasMain(CalcLastQuantity).AnalyzeMode, _
                                            ChgDateFormatToString(tblMeasMain(CalcLastQuantity).StartAll, _
                                                               sLang, sArea, True, True, True), _
                                             ChgDateFormatToString(tblMeasMain(CalcLastQuantity).StartPart, _
                                                                   sLang, sArea, True, True, True), _
                                                           tblMeasMain(CalcLastQuantity).PeriodAll, _
                                                           tblMeasMain(CalcLastQuantity).PeriodPart, _
                                                           sRiseTime, sBedTime)

                    grRep.DrawImage(ctPic.Image, 50, 550)
                End If
                If bgOpt(2) = True Or _
                    bgOpt(3) = True Or _
                    bgOpt(4) = True Or bgOpt(5) = True Then
                    e.HasMorePages = True
                Else
                    e.HasMorePages = False
                End If
            End If
            'Histogram
            If iPrintPage = 1 + CalcScoreLstQty + Correlation_P + Histogram_P And bgOpt(2) = True Then
                grRep.DrawString("Histograms", Font1, Brushes.Black, 413, 172, SF1)

                ctPic.Image = Nothing

                ctPic.Width = 720
                ctPic.Height = 500

                _GraphInfo.DrawMode = clsGraphManager.GraphDrawMode.HistGrams

                _GraphInfo.X1_Low = 0
                _GraphInfo.X1_Max = 100
                _GraphInfo.Y1_Low = BPLo(LBound(BPLo))
                _GraphInfo.Y1_Max = BPHi(UBound(BPHi))
                _GraphInfo.Y2_Low = DPLo(LBound(DPLo))
                _GraphInfo.Y2_Max = DPHi(UBound(DPHi))

                clsGraph.GraphInfo = _GraphInfo
                clsGraph.Patient = tblPatient

                clsGraph.GraphDraw_Init(ctPic)

                Dim CalcLastQuantity As Integer
                CalcLastQuantity = 0

                clsGraph.GraphDraw_Data(ctPic, _GraphData, tblMeasMain(CalcLastQuantity).AnalyzeMode, _
                                        ChgDateFormatToString(tblMeasMain(CalcLastQuantity).StartAll, _
                                                                sLang, sArea, True, True, True), _
                                                     ChgDateFormatToString(tblMeasMain(CalcLastQuantity).StartPart, _
                                                                           sLang, sArea, True, True, True), _
                                                          tblMeasMain(CalcLastQuantity).PeriodAll, _
                                                          tblMeasMain(CalcLastQuantity).PeriodPart, _
                                                          sRiseTime, sBedTime)
                grRep.DrawImage(ctPic.Image, 50, 210)
                If bgOpt(3) = True Or bgOpt(4) = True Or bgOpt(5) = True Then
                    e.HasMorePages = True
                Else
                    e.HasMorePages = False
                End If
            End If

            'Circadian Rhythm

            If iPrintPage = 1 + CalcScoreLstQty + Correlation_P + Histogram_P + CircadianRhythm_P _
            And bgOpt(3) = True Then

                grRep.DrawString("Circadian Rhythm Plot", Font1, Brushes.Black, 413, 172, SF1)

                'グラフの破棄
                ctPic.Image = Nothing

                ctPic.Width = 700
                ctPic.Height = 400
                'グラフ種類の設定
                _GraphInfo.DrawMode = clsGraphManager.GraphDrawMode.CircadianRhythm

                If Not _GraphData Is Nothing AndAlso _GraphData.Length > 0 Then
                    _GraphInfo.X1_Low = _GraphData(0).dtMeasDate.Hour
                Else
                    _GraphInfo.X1_Low = 0
                End If
                _GraphInfo.X1_Max = DpTm(1)

                _GraphInfo.Y1_Low = BPLo(_GraphStdVal.PrBpPulLo)
                _GraphInfo.Y1_Max = BPHi(_GraphStdVal.PrBpPulHi)

                clsGraph.GraphInfo = _GraphInfo

                Dim CalcLastQuantity As Integer
                CalcLastQuantity = 0

                ' The three trailing False arguments and the empty slot before them are passed
                ' through to clsGraphManager as given.
                clsGraph.GraphDraw_Init(ctPic, _
                                        ChgDateFormatToString(tblMeasMain(CalcLastQuantity).StartAll, _
                                                                sLang, sArea, True, True, True), _
                                                     ChgDateFormatToString(tblMeasMain(CalcLastQuantity).StartPart, _
                                                                           sLang, sArea, True, True, True), _
                                                          tblMeasMain(CalcLastQuantity).PeriodAll, _
                                                          tblMeasMain(CalcLastQuantity).PeriodPart, _
                                                          sRiseTime, sBedTime, , False, False, False)
                clsGraph.GraphDraw_Data(ctPic, _GraphData, tblMeasMain(CalcLastQuantity).AnalyzeMode, _
                                            ChgDateFormatToString(tblMeasMain(CalcLastQuantity).StartAll, _
                                                               sLang, sArea, True, True, True), _
                                             ChgDateFormatToString(tblMeasMain(CalcLastQuantity).StartPart, _
                                                                   sLang, sArea, True, True, True), _
                                                           tblMeasMain(CalcLastQuantity).PeriodAll, _
                                                           tblMeasMain(CalcLastQuantity).PeriodPart, _
                                                           sRiseTime, sBedTime)

                grRep.DrawImage(ctPic.Image, 50, 210)
                If bgOpt(4) = True Or bgOpt(5) = True Then
                    e.HasMorePages = True
                Else
                    e.HasMorePages = False
                End If
            End If

            'HBI Analysis
            If iPrintPage = 1 + CalcScoreLstQty + Correlation_P + Histogram_P + CircadianRhythm_P + HBI_P And bgOpt(4) = True Then

                grRep.DrawString("HBI", Font1, Brushes.Black, 413, 172, SF1)

                ctPic.Image = Nothing
                ctPic.Width = 700
                ctPic.Height = 400
                _GraphInfo.DrawMode = clsGraphManager.GraphDrawMode.HBIAnalysis
                If Not _GraphData Is Nothing AndAlso _GraphData.Length > 0 Then
                    _GraphInfo.X1_Low = ChgDateFormatToDate(sStartDate, sLang, sArea).Hour
                Else
                    _GraphInfo.X1_Low = 0
                End If
                _GraphInfo.X1_Max = DpTm(1)
                _GraphInfo.Y1_Low = BPLo(_GraphStdVal.PrBpPulLo)
                _GraphInfo.Y1_Max = BPHi(_GraphStdVal.PrBpPulHi)
                '   GRAPH DRAW
                clsGraph.GraphInfo = _GraphInfo

                Dim CalcQuantity As Integer

                clsGraph.Patient = tblPatient

                clsGraph.GraphDraw_Init(ctPic, , , , , sRiseTime, sBedTime)

                CalcQuantity = 0

                clsGraph.GraphDraw_Data(ctPic, _GraphData, tblMeasMain(CalcQuantity).AnalyzeMode, _
                           ChgDateFormatToString(tblMeasMain(CalcQuantity).StartAll, _
                                              sLang, sArea, True, True, True), _
                            ChgDateFormatToString(tblMeasMain(CalcQuantity).StartPart, _
                                                  sLang, sArea, True, True, True), _
                                          tblMeasMain(CalcQuantity).PeriodAll, _
                                          tblMeasMain(CalcQuantity).PeriodPart, _
                                          sRiseTime, sBedTime)

                grRep.DrawImage(ctPic.Image, 50, 210)
                If bgOpt(5) = True Then
                    e.HasMorePages = True
                Else
                    e.HasMorePages = False
                End If
            End If
            '1 Day Average Table
            If iPrintPage = 1 + CalcScoreLstQty + Correlation_P + Histogram_P + CircadianRhythm_P + HBI_P + SAverage _
                                                                                    And bgOpt(5) = True Then
                grRep.DrawString("ABP Hourly Averages", Font1, Brushes.Black, 413, 172, SF1)

                ctPic.Image = Nothing

                ctPic.Width = 700
                ctPic.Height = 400

                _GraphInfo.DrawMode = clsGraphManager.GraphDrawMode.AveTrend

                If Not _AveData Is Nothing AndAlso _AveData.Length > 0 Then
                    _GraphInfo.X1_Low = _AveData(0).iTime  '20100615
                Else
                    _GraphInfo.X1_Low = 0
                End If

                ' The axis length is rounded up to 12, 24 or 48 hours: PeriodAll 30 gives 48.
                Select Case nPeriodAll

                    Case Is <= 12
                        _GraphInfo.X1_Max = 12
                    Case Is <= 24
                        _GraphInfo.X1_Max = 24
                    Case Else
                        _GraphInfo.X1_Max = 48
                End Select

                _GraphInfo.Y1_Low = BPLo(_GraphStdVal.PrBpPulLo)
                _GraphInfo.Y1_Max = BPHi(_GraphStdVal.PrBpPulHi)

                ' Five selection flags are passed to the averages graph, with the first four set
                ' and the last cleared.
                ReDim _GraphInfo.SelectData(4)
                _GraphInfo.SelectData(0) = True
                _GraphInfo.SelectData(1) = True
                _GraphInfo.SelectData(2) = True
                _GraphInfo.SelectData(3) = True
                _GraphInfo.SelectData(4) = False

                ReDim _GraphInfo.HBISetting(7)
                _GraphInfo.HBISetting(0) = _GraphStdVal.HpAIS
                _GraphInfo.HBISetting(1) = _GraphStdVal.HpAID
                _GraphInfo.HBISetting(2) = _GraphStdVal.HpSIS
                _GraphInfo.HBISetting(3) = _GraphStdVal.HpSID
                _GraphInfo.HBISetting(4) = _GraphStdVal.HoAIS
                _GraphInfo.HBISetting(5) = _GraphStdVal.HoAID
                _GraphInfo.HBISetting(6) = _GraphStdVal.HoSIS
                _GraphInfo.HBISetting(7) = _GraphStdVal.HoSID

                clsGraph.GraphInfo = _GraphInfo

                clsGraph.Patient = tblPatient
                clsGraph.GrAveData = _AveData
                clsGraph.GraphDraw_Init(ctPic, , , , , sRiseTime, sBedTime)

                clsGraph.GraphDraw_Data(ctPic, _GraphData, 0)

                grRep.DrawImage(ctPic.Image, 50, 210)

                Dim parts As Integer
                Dim n As Integer
                Dim pos As Integer

                ' Up to 24 rows give one table centred at offset 175. More rows give two tables at
                ' offsets 0 and 350: with 30 rows, the left table shows rows 0 to 23 and the right
                ' one rows 24 to 29.
                If _AveData.Length > 24 Then
                    parts = 2
                    pos = 0
                Else
                    parts = 1
                    pos = 175
                End If

                For n = 0 To parts - 1
                    If n > 0 Then pos = 350

                    grRep.DrawString("Hour", Font2, Brushes.Black, 55 + pos + COL01, 630, SF1)
                    grRep.DrawString("#", Font2, Brushes.Black, 55 + pos + COL02 + COL02_HH, 630, SF1)

                    grRep.DrawString("SYS", Font2, Brushes.Black, 55 + pos + COL03 + COL03_HH, 630, SF1)

                    grRep.DrawString("DIA", Font2, Brushes.Black, 55 + pos + COL04 + COL04_HH, 630, SF1)

                    grRep.DrawString("MAP", Font2, Brushes.Black, 55 + pos + COL05 + COL05_HH, 630, SF1)

                    grRep.DrawString("PUL", Font2, Brushes.Black, 55 + pos + COL06 + COL06_HH, 630, SF1)

                    grRep.DrawString("(mmHg)", Font2, Brushes.Black, 55 + pos + COL03 + COL03_HH, 645, SF1)
                    grRep.DrawString("(mmHg)", Font2, Brushes.Black, 55 + pos + COL04 + COL04_HH, 645, SF1)
                    grRep.DrawString("(mmHg)", Font2, Brushes.Black, 55 + pos + COL05 + COL05_HH, 645, SF1)
                    grRep.DrawString("(BPM)", Font2, Brushes.Black, 55 + pos + COL06 + COL06_HH, 645, SF1)

                    ' Each table covers 24 consecutive rows, 15 units apart from y = 660, and
                    ' stops early at the last element of _AveData.
                    For iLoop = n * 24 To 23 + n * 24
                        grRep.DrawString(Format(_AveData(iLoop).iTime, "00") & ":00 - " & _
                                         Format(_AveData(iLoop).iTime, "00") & ":59", Font2, _
                                         Brushes.Black, 55 + pos + COL01, (660 + (15 * (iLoop - (n * 24)))), SF1)


                        grRep.DrawString(_AveData(iLoop).iNum.ToString, Font2, Brushes.Black, _
                                         55 + pos + COL02 + COL02_HH, 660 + (15 * (iLoop - (n * 24))), SF1)

                        ' Hours with no readings show dashes instead of averages.
                        If _AveData(iLoop).iNum > 0 Then
                            grRep.DrawString(_AveData(iLoop).iSYS.ToString _
                                             , Font2, Brushes.Black, 70 + pos + COL03 + COL03_HH, _
                                             660 + (15 * (iLoop - (n * 24))), SF3)

                            grRep.DrawString(_AveData(iLoop).iDIA.ToString _
                                             , Font2, Brushes.Black, 70 + pos + COL04 + COL04_HH, _
                                             660 + (15 * (iLoop - (n * 24))), SF3)

                            grRep.DrawString(_AveData(iLoop).iMAP.ToString _
                                             , Font2, Brushes.Black, 70 + pos + COL05 + COL05_HH, _
                                             660 + (15 * (iLoop - (n * 24))), SF3)

                            grRep.DrawString(_AveData(iLoop).iPR.ToString, Font2, _
                                            Brushes.Black, 70 + pos + COL06 + COL06_HH, _
                                            660 + (15 * (iLoop - (n * 24))), SF3)
                        Else
                            grRep.DrawString("---", Font2, Brushes.Black, 70 + pos + COL03 + COL03_HH, _
                                             660 + (15 * (iLoop - (n * 24))), SF3)

                            grRep.DrawString("---", Font2, Brushes.Black, 70 + pos + COL04 + COL04_HH, _
                                             660 + (15 * (iLoop - (n * 24))), SF3)

                            grRep.DrawString("---", Font2, Brushes.Black, 70 + pos + COL05 + COL05_HH, _
                                             660 + (15 * (iLoop - (n * 24))), SF3)

                            grRep.DrawString("---", Font2, Brushes.Black, 70 + pos + COL06 + COL06_HH, _
                                             660 + (15 * (iLoop - (n * 24))), SF3)
                        End If

                        If iLoop = _AveData.Length - 1 Then Exit For
                    Next
                Next

                ' Nothing follows the averages page.
                e.HasMorePages = False


            End If

            ' The preview form learns the page count after every page, so its last call carries
            ' the final total.
            If Not fmPreview Is Nothing Then fmPreview.SetMaxPage(iPrintPage)

        Catch ex As Exception
            MsgBox("clsPrintOut:PrintReport_PrintPage:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
        End Try

    End Sub


    'Mini-Report
    '**********************************************************
    '   レポート印刷　実行
    '**********************************************************
    Friend Function MiniReport_Print(ByVal sPatientID As String, _
                            ByVal sRise As String, _
                            ByVal sBed As String, _
                            ByVal sDataID() As String, _
                            ByVal bDP As Boolean, _
                            Optional ByVal sBpLo As String = "", _
                            Optional ByVal sBpHi As String = "", _
                            Optional ByVal sDpLo As String = "", _
                            Optional ByVal sDpHi As String = "", _
                            Optional ByVal sTmHi As String = "", _
                            Optional ByVal StartDate As String = "", _
                            Optional ByVal StartPart As String = "", _
                            Optional ByVal PeriodPart As Integer = 0, _
                            Optional ByVal PeriodAll As Integer = 0) As Integer


        Try
            sStartDate = StartDate
            sStartPart = StartPart
            nPeriodPart = PeriodPart
            nPeriodAll = PeriodAll
            sRiseTime = sRise
            sBedTime = sBed
            bDpTrend = bDP

            '-----------------------------------
            '   各テーブルの読込
            '-----------------------------------
            '   Patient
            Dim nRet As Integer
            Dim strCon As String
            Dim strErr As String
            Dim lcount As Long

            strCon = "WHERE ID = " & CStr(CLng(Val(sPatientID)))
            nRet = objDB.Patient.GetData(strCon, tblPatient, lcount, strErr)
            If nRet = False Then
                Return _NG
            End If
            If lcount <= 0 Then
                Return _NG
            End If

            '   GraphStatndardValue
            nRet = objDB.GraphStdVal.GetData(_GraphStdVal, lcount, strErr)
            If nRet = False Then
                Return _NG
            End If
            If Not tblPatient(0).TmHi = 0 Then
                _GraphStdVal.TmHi = tblPatient(0).TmHi
                _GraphStdVal.BpLo = tblPatient(0).BpLo
                _GraphStdVal.BpHi = tblPatient(0).BpHi
                _GraphStdVal.PulLo = tblPatient(0).PulLo
                _GraphStdVal.PulHi = tblPatient(0).PulHi
                _GraphStdVal.DpLo = tblPatient(0).DpLo
                _GraphStdVal.DpHi = tblPatient(0).DpHi
            End If
            If sTmHi <> "" Then
                _GraphStdVal.TmHi = CInt(Val(sTmHi))
                _GraphStdVal.BpLo = CInt(Val(sBpLo))
                _GraphStdVal.BpHi = CInt(Val(sBpHi))
                _GraphStdVal.DpLo = CInt(Val(sDpLo))
                _GraphStdVal.DpHi = CInt(Val(sDpHi))
            End If

            '   Measure Main
            strCon = MakeConditionMain(sDataID) & " ORDER BY MeasDateTime"
            nRet = objDB.MeasMain.GetData(strCon, tblMeasMain, lcount, strErr)
            If nRet = False Then
                Return _NG
            End If
            If lcount <= 0 Then
                Return _NG
            End If

            ' A zero PeriodAll stops the run with a message, returning the default value 0.
            If tblMeasMain(0).PeriodAll = 0 Then
                MsgBox(rm.GetString("M1029"), MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, rm.GetString("C2"))
                Exit Function
            End If

            '-----------------------------------
            '   読み込んだデータを印刷用データに編集
            '-----------------------------------
            '   MeasDataの抜き出し（期間外のデータは除く）
            Dim iLoop As Integer

            Dim strConP As String

            Dim BedTime As System.DateTime
            Dim RiseTime As System.DateTime
            Dim MeasTime As System.DateTime
            Dim EndDate As DateTime

            strCon = MakeConditionForSub(sDataID)

            Dim SWindex As Integer
            Dim SSindex As Integer

            SWindex = 0
            SSindex = 0

            ' Partial Startがある場合
            If tblMeasMain(0).AnalyzeMode = 1 Then
                EndDate = DateAdd(DateInterval.Hour, CDbl(tblMeasMain(0).PeriodPart), tblMeasMain(0).StartPart)
                strConP = " AND (MeasDateTime >= #" & ChgDateFormat(tblMeasMain(0).StartPart, True) & "# AND MeasDateTime < #" & _
                        ChgDateFormat(EndDate, True) & "#)"
            End If


            Dim tmpStart As DateTime
            Dim tmpEnd As DateTime
            Dim intPeriod As Integer

            tmpStart = tblMeasMain(0).StartAll
            intPeriod = tblMeasMain(0).PeriodAll
            tmpEnd = DateAdd(DateInterval.Hour, intPeriod, tmpStart)
            ' Here all three reads share the whole window with an inclusive end; the partial read
            ' adds strConP to it, so partial readings must fall inside both windows.
            strCon = strCon & " AND (MeasDateTime >= #" & ChgDateFormat(tmpStart, True) & "# AND MeasDateTime <= #" & ChgDateFormat(tmpEnd, True) & "#)"

            '   Data for Summary Part Total
            nRet = objDB.MeasSub.GetData(strCon & " ORDER BY ID", tDataSA, lcount, strErr)

            If nRet = False Then
                MsgBox(strErr, MsgBoxStyle.Critical, rm.GetString("C4"))
                Exit Function
            End If

            '   Data for Part
            If tblMeasMain(0).AnalyzeMode = 1 Then
                nRet = objDB.MeasSub.GetData(strCon & strConP & " ORDER BY ID", tDataSP, lcount, strErr)
                If nRet = False Then
                    MsgBox(strErr, MsgBoxStyle.Critical, rm.GetString("C4"))
                    Exit Function
                End If
            End If


            '   Data For Trend,Correlation,Histo,Circadian,HBI
            nRet = objDB.MeasSub.GetData(strCon & " ORDER BY ID", tblMeasSub, lcount, strErr)
            If nRet = False Then
                MsgBox(strErr, MsgBoxStyle.Critical, rm.GetString("C4"))
                Exit Function
            End If
            If lcount <= 0 Then
                Exit Function
            End If

            '   Assign data for Tred Graph
            ' CopyRowMeasToGraph appends, so an earlier run's entries are dropped first.
            _GraphData = Nothing
            For iLoop = 0 To tblMeasSub.Length - 1
                Select Case _GraphStdVal.ModeKorO

                    Case 1
                        If tblMeasSub(iLoop).KorO = 2 Or tblMeasSub(iLoop).KorO = 3 Then
                            CopyRowMeasToGraph(True, _GraphData, tblMeasSub(iLoop))
                        End If

                    Case 3
                        If tblMeasSub(iLoop).KorO = 1 Or tblMeasSub(iLoop).KorO = 3 Then
                            CopyRowMeasToGraph(False, _GraphData, tblMeasSub(iLoop))
                        End If

                    Case 2
                        If tblMeasSub(iLoop).KorO = 2 Or tblMeasSub(iLoop).KorO = 3 Then
                            CopyRowMeasToGraph(True, _GraphData, tblMeasSub(iLoop))
                        ElseIf tblMeasSub(iLoop).KorO = 1 Then
                            CopyRowMeasToGraph(False, _GraphData, tblMeasSub(iLoop))
                        End If

                    Case 4
                        If tblMeasSub(iLoop).KorO = 1 Or tblMeasSub(iLoop).KorO = 3 Then
                            CopyRowMeasToGraph(False, _GraphData, tblMeasSub(iLoop))
                        ElseIf tblMeasSub(iLoop).KorO = 2 Then
                            CopyRowMeasToGraph(True, _GraphData, tblMeasSub(iLoop))
                        End If

                    Case Else
                End Select
            Next


            ' Same wake/sleep split as in MiniReport_PreView, comparing times of day only.
            If sRiseTime <> sBedTime Then
                RiseTime = CDate(sRiseTime)
                BedTime = CDate(sBedTime)

                For iLoop = LBound(tblMeasSub) To UBound(tblMeasSub)
                    MeasTime = CDate(tblMeasSub(iLoop).MeasDateTime.ToString("HH:mm:ss"))
                    If RiseTime < BedTime Then
                        If RiseTime <= MeasTime And MeasTime < BedTime Then
                            ReDim Preserve tDataSW(SWindex)
                            tDataSW(SWindex) = tblMeasSub(iLoop)
                            SWindex = SWindex + 1
                        Else
                            ReDim Preserve tDataSS(SSindex)
                            tDataSS(SSindex) = tblMeasSub(iLoop)
                            SSindex = SSindex + 1
                        End If
                    Else
                        If BedTime <= MeasTime And MeasTime < RiseTime Then
                            ReDim Preserve tDataSS(SSindex)
                            tDataSS(SSindex) = tblMeasSub(iLoop)
                            SSindex = SSindex + 1
                        Else
                            ReDim Preserve tDataSW(SWindex)
                            tDataSW(SWindex) = tblMeasSub(iLoop)
                            SWindex = SWindex + 1
                        End If
                    End If
                Next
            End If
            ' A failed calculation ends the run before the dialog is shown.
            If Not CalcData() Then
                Exit Function    '2011.06.15
            End If

            '   コマンドへ出力
            PrintMiniReport.OriginAtMargins = True
            ' Unlike Report_Print, the dialog appears only after all data is loaded and computed.
            ' Cancelling it therefore returns _NG after the database work is done.
            PrintMiniReport.DefaultPageSettings.Margins = New Printing.Margins(25, 0, 0, 0)
            PrintMiniReport.DefaultPageSettings.Landscape = False
            PrintMiniReport.DocumentName = "MiniReport"

            PrintDialog.PrinterSettings = PrintMiniReport.PrinterSettings

            If PrintDialog.ShowDialog() = DialogResult.Cancel Then
                'キャンセル
                Return _NG
            End If

            iPrintPage = 0
            iListStart = 0

            ' Print raises PrintMiniReport_PrintPage for each page.
            PrintMiniReport.Print()

        Catch ex As Exception
            MsgBox("clsPrintOut:MiniReport_Print:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
        End Try

    End Function

    '*************************************************************************************************
    '   印刷データファイル作成　Mini-Report
    '*************************************************************************************************
    Private Sub PrintMiniReport_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintMiniReport.PrintPage
        ' Page 1 holds the trend graph and four summary blocks. Each later page lists up to 150
        ' entries in two columns of 75.
        Static bCancel As Boolean

        Dim clsGraph As New clsGraphManager

        Dim dtStartDate As DateTime
        Dim dtEndDate As DateTime
        Dim iCalcPrtQty As Integer
        Dim ctPic As New PictureBox

        Dim iLoop As Integer
        Dim iList As Integer
        Dim iLstEd As Integer
        Dim nLnCnt As Integer
        Dim iCalcSclQty As Integer
        Dim strMD As String

        Dim Font1 As New Font("MS Gothic", 12)
        Dim Font2 As New Font("MS Gothic", 10)
        Dim Font3 As New Font("MS Gothic", 9)
        Dim Font4 As New Font("MS Gothic", 8)
        Dim SF1 As New System.Drawing.StringFormat
        Dim SF2 As New System.Drawing.StringFormat
        Dim SF3 As System.Drawing.StringFormat

        SF3 = New System.Drawing.StringFormat()

        Dim pen05 As Pen
        pen05 = New Pen(Color.Black, 0.5)
        Dim pen1 As Pen
        pen1 = New Pen(Color.Black, 1)
        Dim Pen2 As Pen
        Pen2 = New Pen(Color.Black, 0.5)

        Try
            '-----------------------------------
            '   キャンセルチェック
            '-----------------------------------
            If e.Cancel Then bCancel = True
            If bCancel Then
                e.HasMorePages = False
                If Not fmPreview Is Nothing Then fmPreview.SetMaxPage(iPrintPage)
                ' The cancelled run ends here; the next run of this component prints again.
                bCancel = False
                Exit Sub
            End If

            SF1.Alignment = System.Drawing.StringAlignment.Center
            SF2.Alignment = System.Drawing.StringAlignment.Near
            SF3.Alignment = System.Drawing.StringAlignment.Far

            ' List pages hold 150 entries each, rounded up: 320 entries give 2 + 1 = 3 list pages,
            ' so the last page is number 4.
            iCalcSclQty = (_GraphData.Length \ 150) + IIf(_GraphData.Length Mod 150 = 0, 0, 1)

            Dim grRep As Graphics
            grRep = e.Graphics
            grRep.DrawString("Patient ID  :", Font1, Brushes.Black, 50, 60)
            grRep.DrawString("Patient Name:", Font1, Brushes.Black, 50, 80)
            grRep.DrawString("Measure Date:", Font1, Brushes.Black, 50, 100)
            grRep.DrawString("PrintOut    :", Font1, Brushes.Black, 50, 120)


            grRep.DrawString(tblPatient(0).KarteNO, Font1, Brushes.Black, 165, 60)
            Select Case sLang
                Case "ja", "zh"
                    grRep.DrawString(tblPatient(0).LastName & " " & _
                                   tblPatient(0).FirstName, Font1, Brushes.Black, 165, 80)
                Case Else
                    grRep.DrawString(tblPatient(0).FirstName & " " & _
                                   tblPatient(0).LastName, Font1, Brushes.Black, 165, 80)
            End Select

            ' The window from sStartDate is used for the header; page 1 then reuses these
            ' variables for the graph range, and the list pages parse the window again.
            dtStartDate = ChgDateFormatToDate(sStartDate, sLang, sArea)
            dtEndDate = DateAdd(DateInterval.Hour, nPeriodAll, dtStartDate)
            grRep.DrawString(ChgDateFormatToString(dtStartDate, sLang, sArea, True, True, False) & " -> " & _
                             ChgDateFormatToString(dtEndDate, sLang, sArea, True, True, False), Font2, _
                             Brushes.Black, 165, 102)

            grRep.DrawString(ChgDateFormatToString(Now(), sLang, sArea, False, False, False), Font2, Brushes.Black, 165, 122)

            If Not tblHospital Is Nothing Then
                grRep.DrawString(tblHospital(0).CompanyName, Font1, Brushes.Black, 500, 62)
                If tblHospital(0).Address.Length <= 20 Then
                    grRep.DrawString(tblHospital(0).Address, Font2, Brushes.Black, 500, 82)
                Else
                    grRep.DrawString(Mid(tblHospital(0).Address, 1, 20), Font2, Brushes.Black, 500, 82)
                    grRep.DrawString(Mid(tblHospital(0).Address, 21, tblHospital(0).Address.Length - 16), Font2, Brushes.Black, 500, 98)
                End If
                If tblHospital(0).Phone.Trim <> "" Then
                    grRep.DrawString("TEL:" & tblHospital(0).Phone, Font2, Brushes.Black, 500, 114)
                End If
                If tblHospital(0).Email.Trim <> "" Then
                    grRep.DrawString("E-Mail:" & tblHospital(0).Email, Font2, Brushes.Black, 500, 128)
                End If
            End If

            iPrintPage = iPrintPage + 1

            grRep.DrawString("- " & iPrintPage.ToString & " -", Font2, Brushes.Black, 413, 1100, SF1)

            grRep.DrawLine(pen1, 60, 144, 762, 144)
            grRep.DrawLine(pen1, 60, 1080, 762, 1080)

            If iPrintPage = 1 Then
                ctPic.Image = Nothing
                ctPic.Width = 680
                ctPic.Height = 420

                ' The start is rounded down to the hour, so 08:47:30 becomes 08:00:00.
                dtStartDate = _GraphData(0).dtMeasDate
                dtStartDate = DateAdd(DateInterval.Minute, -(dtStartDate.Minute), dtStartDate)
                dtStartDate = DateAdd(DateInterval.Second, -(dtStartDate.Second), dtStartDate)

                ' The end is rounded up to the next whole hour when its minute is nonzero: 17:20
                ' becomes 18:00. An end at 17:00:30 only loses its seconds.
                If _GraphData(_GraphData.Length - 1).dtMeasDate.Minute <> 0 Then
                    dtEndDate = DateAdd(DateInterval.Hour, 1, _GraphData(_GraphData.Length - 1).dtMeasDate)
                Else
                    dtEndDate = _GraphData(_GraphData.Length - 1).dtMeasDate
                End If

                dtEndDate = DateAdd(DateInterval.Minute, -(dtEndDate.Minute), dtEndDate)
                dtEndDate = DateAdd(DateInterval.Second, -(dtEndDate.Second), dtEndDate)

                iLstEd = CInt(DateDiff(DateInterval.Hour, dtStartDate, dtEndDate))

                _GraphInfo.DrawMode = clsGraphManager.GraphDrawMode.PrintTrend
                If Not _GraphData Is Nothing AndAlso _GraphData.Length > 0 Then
                    ' The X axis starts at the hour of sStartDate and spans nPeriodAll hours.
                    _GraphInfo.X1_Low = ChgDateFormatToDate(sStartDate, _
                                                            sLang, sArea).Hour
                    _GraphInfo.X1_Max = nPeriodAll
                Else
                    _GraphInfo.X1_Low = 0
                    _GraphInfo.X1_Max = DpTm(_GraphStdVal.PrTmHi)
                End If
                _GraphInfo.Y1_Low = BPLo(_GraphStdVal.PrBpPulLo)
                _GraphInfo.Y1_Max = BPHi(_GraphStdVal.PrBpPulHi)
                _GraphInfo.Y2_Low = DPLo(_GraphStdVal.PrDPLo)
                _GraphInfo.Y2_Max = DPHi(_GraphStdVal.PrDPHi)

                ReDim _GraphInfo.HBISetting(7)
                _GraphInfo.HBISetting(0) = _GraphStdVal.HpAIS
                _GraphInfo.HBISetting(1) = _GraphStdVal.HpAID
                _GraphInfo.HBISetting(2) = _GraphStdVal.HpSIS
                _GraphInfo.HBISetting(3) = _GraphStdVal.HpSID
                _GraphInfo.HBISetting(4) = _GraphStdVal.HoAIS
                _GraphInfo.HBISetting(5) = _GraphStdVal.HoAID
                _GraphInfo.HBISetting(6) = _GraphStdVal.HoSIS
                _GraphInfo.HBISetting(7) = _GraphStdVal.HoSID

                clsGraph.GraphInfo = _GraphInfo

                clsGraph.GraphDraw_Init(ctPic, sStartDate, sStartPart, nPeriodAll, nPeriodPart, sRiseTime, _
                    sBedTime, ChgDateFormatToString(_GraphData(0).dtMeasDate, _
                                                    sLang, sArea, True, False, False) & ":00:00", True, bDpTrend)

                clsGraph.GraphDraw_Data(ctPic, _GraphData, 0, sStartDate, sStartPart, nPeriodAll, nPeriodPart, _
                                        , , bDpTrend)
                grRep.DrawImage(ctPic.Image, 60, 150)

                ' Wake and sleep go in the left column at x = 60, total and partial in the right
                ' column at x = 420. With bDpTrend set, all four blocks move 200 units down.
                ' PrintSummaryPart itself skips a block that does not apply.
                Call PrintSummaryPart(2, tCalcData(2), tDataSW, grRep, 60, CInt(IIf(bDpTrend, 605, 405)))
                Call PrintSummaryPart(3, tCalcData(3), tDataSS, grRep, 60, CInt(IIf(bDpTrend, 850, 650)))

                Call PrintSummaryPart(0, tCalcData(0), tDataSA, grRep, 420, CInt(IIf(bDpTrend, 605, 405)))

                Call PrintSummaryPart(1, tCalcData(1), tDataSP, grRep, 420, CInt(IIf(bDpTrend, 850, 650)))

                ' Page 1 always asks for another page, so at least one list page follows it.
                e.HasMorePages = True
            End If


            'ScoreDate
            If 2 <= iPrintPage Then

                ' List page: two columns of 75 rows at 11-unit spacing. The right-hand column's
                ' headings are the left ones shifted by 380.
                grRep.DrawString("BP DATA", Font1, Brushes.Black, 413, 160, SF1)

                grRep.DrawString("No.", Font4, Brushes.Black, 30, 185, SF2)
                grRep.DrawString("DATE", Font4, Brushes.Black, 50, 185, SF2)
                grRep.DrawString("TIME", Font4, Brushes.Black, 85, 185, SF2)
                grRep.DrawString("SYS", Font4, Brushes.Black, 125, 185, SF2)
                grRep.DrawString("DIA", Font4, Brushes.Black, 150, 185, SF2)
                grRep.DrawString("MAP", Font4, Brushes.Black, 175, 185, SF2)
                grRep.DrawString("PUL", Font4, Brushes.Black, 200, 185, SF2)
                grRep.DrawString("DP", Font4, Brushes.Black, 225, 185, SF2)
                grRep.DrawString("STATUS", Font4, Brushes.Black, 255, 185, SF2)
                grRep.DrawString("COMMENTS", Font4, Brushes.Black, 295, 185, SF2)

                grRep.DrawString("No.", Font4, Brushes.Black, 410, 185, SF2)
                grRep.DrawString("DATE", Font4, Brushes.Black, 430, 185, SF2)
                grRep.DrawString("TIME", Font4, Brushes.Black, 465, 185, SF2)
                grRep.DrawString("SYS", Font4, Brushes.Black, 505, 185, SF2)
                grRep.DrawString("DIA", Font4, Brushes.Black, 530, 185, SF2)
                grRep.DrawString("MAP", Font4, Brushes.Black, 555, 185, SF2)
                grRep.DrawString("PUL", Font4, Brushes.Black, 580, 185, SF2)
                grRep.DrawString("DP", Font4, Brushes.Black, 605, 185, SF2)
                grRep.DrawString("STATUS", Font4, Brushes.Black, 635, 185, SF2)
                grRep.DrawString("COMMENTS", Font4, Brushes.Black, 675, 185, SF2)

                grRep.DrawLine(pen1, 30, 196, 400, 196)
                grRep.DrawLine(pen1, 410, 196, 780, 196)

                Dim nLstCnt As Integer   'GraphData Count

                Dim nTop As Integer
                nLstCnt = 0

                dtStartDate = ChgDateFormatToDate(sStartDate, sLang, sArea)

                dtEndDate = DateAdd(DateInterval.Hour, nPeriodAll, dtStartDate)

                ' nLstCnt is one past the last entry inside [start, end). It sets where the list
                ' ends; entries outside the window are skipped below.
                For iLoop = 0 To _GraphData.Length - 1
                    If dtStartDate <= _GraphData(iLoop).dtMeasDate And _
                       _GraphData(iLoop).dtMeasDate < dtEndDate Then
                        nLstCnt = iLoop + 1
                    End If
                Next

                ' Page 2 starts at index 0, page 3 at 150; the page stops at nLstCnt, one past the
                ' last entry inside the window.
                iListStart = 150 * (iPrintPage - 2)

                If iListStart + 150 < nLstCnt Then
                    iLstEd = iListStart + 150 - 1
                Else
                    iLstEd = nLstCnt - 1
                End If

                iCalcPrtQty = IIf((iLstEd - iListStart > 75), 1, 0)

                For iList = iListStart To iLstEd
                    If Not (dtStartDate > _GraphData(iList).dtMeasDate Or _GraphData(iList).dtMeasDate >= dtEndDate) Then

                        ' The first 75 positions of the page go in the left column. When the page
                        ' holds more than 75, later positions move 380 units right.
                        If iLstEd - iListStart <= 75 Then
                            nTop = 0
                        Else
                            If iList < iListStart + 75 Then
                                nTop = 0
                            Else
                                nTop = 380
                            End If
                        End If

                        ' Day and month order follows the language and area: ja gives MM/dd, en-GB
                        ' dd-MM, en-US MM-dd, zh MM-dd, and any other language dd-MM.
                        Select Case sLang
                            Case "ja"
                                strMD = _GraphData(iList).dtMeasDate.ToString("MM/dd")

                            Case "en"
                                Select Case sArea
                                    Case "GB"
                                        strMD = _GraphData(iList).dtMeasDate.ToString("dd-MM")
                                    Case "US"
                                        strMD = _GraphData(iList).dtMeasDate.ToString("MM-dd")
                                End Select

                            Case "zh"
                                strMD = _GraphData(iList).dtMeasDate.ToString("MM-dd")

                            Case Else
                                strMD = _GraphData(iList).dtMeasDate.ToString("dd-MM")
                        End Select


                        grRep.DrawString(Format(iList + 1, "##0"), _
                                         Font4, Brushes.Black, 45 + nTop, 200 + (nLnCnt * 11), SF3)

                        grRep.DrawString(strMD, _
                                         Font4, Brushes.Black, 80 + nTop, 200 + (nLnCnt * 11), SF3)

                        grRep.DrawString(Format(_GraphData(iList).dtMeasDate, "HH:mm"), _
                                            Font4, Brushes.Black, 115 + nTop, 200 + (nLnCnt * 11), SF3)


                        If _GraphData(iList).iError = 0 Then
                            grRep.DrawString(Format(_GraphData(iList).iSYS, "##0"), _
                                             Font4, Brushes.Black, 145 + nTop, 200 + (nLnCnt * 11), SF3)

                            grRep.DrawString(Format(_GraphData(iList).iDIA, "##0"), _
                                                 Font4, Brushes.Black, 170 + nTop, 200 + (nLnCnt * 11), SF3)

                            grRep.DrawString(Format(_GraphData(iList).iMAP, "##0"), _
                                                 Font4, Brushes.Black, 195 + nTop, 200 + (nLnCnt * 11), SF3)

                            grRep.DrawString(Format(_GraphData(iList).iPR, "##0"), _
                                                 Font4, Brushes.Black, 220 + nTop, 200 + (nLnCnt * 11), SF3)

                            grRep.DrawString(Format(_GraphData(iList).sDP, "#0.0"), _
                                             Font4, Brushes.Black, 250 + nTop, 200 + (nLnCnt * 11), SF3)
                        Else
                            grRep.DrawString("---", _
                                             Font4, Brushes.Black, 145 + nTop, 200 + (nLnCnt * 11), SF3)

                            grRep.DrawString("---", _
                                                 Font4, Brushes.Black, 170 + nTop, 200 + (nLnCnt * 11), SF3)

                            grRep.DrawString("---", _
                                                 Font4, Brushes.Black, 195 + nTop, 200 + (nLnCnt * 11), SF3)

                            grRep.DrawString("---", _
                                                 Font4, Brushes.Black, 220 + nTop, 200 + (nLnCnt * 11), SF3)

                            grRep.DrawString("---", _
                                             Font4, Brushes.Black, 250 + nTop, 200 + (nLnCnt * 11), SF3)
                        End If

                        ' Status is "*" for an excluded reading, then K or O, then either the
                        ' error code in hexadecimal (26 prints " E 1A") or " - --". Comments are
                        ' cut to their first 18 characters.
                        If _GraphData(iList).bExclude = True Then
                            strMD = "*"
                        Else
                            strMD = " "
                        End If

                        strMD = strMD & _GraphData(iList).KorO

                        If _GraphData(iList).iError <> 0 Then
                            strMD = strMD & " E " & Hex(_GraphData(iList).iError)
                        Else
                            strMD = strMD & " - --"
                        End If

                        grRep.DrawString(strMD, Font4, Brushes.Black, 250 + nTop, 200 + (nLnCnt * 11), SF2)
                        grRep.DrawString(Mid(_GraphData(iList).sComments, 1, 18), _
                                         Font4, Brushes.Black, 295 + nTop, 200 + (nLnCnt * 11), SF2)

                        nLnCnt = nLnCnt + 1

                        ' The line counter wraps at 75, so the right-hand column starts again at
                        ' the top row.
                        If nLnCnt >= 75 Then
                            nLnCnt = 0
                        End If
                    End If

                Next

                ' Paging stops once the page number reaches the list page count plus the summary
                ' page.
                If iPrintPage >= iCalcSclQty + 1 Then
                    e.HasMorePages = False
                Else
                    e.HasMorePages = True
                End If

            End If

            If Not fmPreview Is Nothing Then fmPreview.SetMaxPage(iPrintPage)

        Catch ex As Exception
            MsgBox("clsPrintOut:PrintMiniReport_PrintPage:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
        End Try

    End Sub

    '2010.09.22_s
    Private Function PrintSummaryPart(ByVal nIndex As Integer, _
                                      ByVal tCalcData As typCalcData, _
                                      ByVal tData() As clsMeasSub.tMeasSub, _
                                      ByVal gr As Graphics, _
                                      ByVal nXoffset As Integer, _
                                      ByVal nYoffset As Integer) As Boolean
        ' Draws one summary block at the given offsets: its heading, period text, counts, the four
        ' rows of figures, limits, percentages above the limits, and the extremes with their
        ' times. Paths that leave through Exit Function return False; every other path, including
        ' a caught exception, reaches Return True.
        Dim nKeta As Integer

        Dim Font1 As New Font("MS Gothic", 10)
        Dim Font2 As New Font("MS Gothic", 9)
        Dim Font3 As New Font("MS Gothic", 8)
        Dim pen1 As Pen
        Dim pen2 As Pen
        Dim bRet As Boolean
        Dim strTmp As String

        Dim SF1 As New System.Drawing.StringFormat
        Dim SF2 As System.Drawing.StringFormat
        Dim SF3 As New System.Drawing.StringFormat

        SF2 = New System.Drawing.StringFormat()
        pen2 = New Pen(Color.Black, 0.5)
        pen1 = New Pen(Color.Black, 1)

        bRet = False

        Try
            ' The partial block is skipped when there is no partial window, and the wake and sleep
            ' blocks when rise and bed are equal.
            Select Case nIndex
                Case 1 ' Partial Part
                    If tblMeasMain(0).AnalyzeMode = 0 Then Exit Function
                Case 2, 3 ' Wake Part OR Sleep Part
                    If sRiseTime = sBedTime Then Exit Function
            End Select

            If tData Is Nothing Then
                bRet = False
                Exit Function
            End If

            SF1.Alignment = System.Drawing.StringAlignment.Center
            SF2.Alignment = System.Drawing.StringAlignment.Near
            SF3.Alignment = System.Drawing.StringAlignment.Far

            ' A period with no valid readings draws nothing, which keeps the average and
            ' percentage figures of an empty period off the page.
            If tCalcData.nQtyEffective <> 0 Then
                gr.DrawLine(pen1, 80 + nXoffset, 13 + nYoffset, 200 + nXoffset, 13 + nYoffset)
                Select Case nIndex
                    Case 0 'Total Part
                        gr.DrawString(rm.GetString("L2187"), Font2, _
                                                        Brushes.Black, 140 + nXoffset, 0 + nYoffset, SF1)
                        strTmp = rm.GetString("L2107") & " " & tblMeasMain(0).PeriodAll.ToString & " h  " & _
                                           ChgDateFormatToString(tblMeasMain(0).StartAll, sLang, sArea, True, True, False) & " -> " & _
                                           ChgDateFormatToString(DateAdd(DateInterval.Hour, CDbl(tblMeasMain(0).PeriodAll), tblMeasMain(0).StartAll), _
                                                                        sLang, sArea, True, True, False)
                        gr.DrawString(strTmp, Font3, Brushes.Black, 0 + nXoffset, 20 + nYoffset, SF2)
                    Case 1 ' Partial Part
                        gr.DrawString(rm.GetString("L2188"), Font2, _
                                                        Brushes.Black, 140 + nXoffset, 0 + nYoffset, SF1)
                        strTmp = rm.GetString("L2107") & " " & tblMeasMain(0).PeriodPart.ToString & " h  " & _
                                           ChgDateFormatToString(tblMeasMain(0).StartPart, sLang, sArea, True, True, False) & " -> " & _
                                           ChgDateFormatToString(DateAdd(DateInterval.Hour, CDbl(tblMeasMain(0).PeriodPart), tblMeasMain(0).StartPart), _
                                                                        sLang, sArea, True, True, False)
                        gr.DrawString(strTmp, Font3, Brushes.Black, 0 + nXoffset, 20 + nYoffset, SF2)
                    Case 2 'Wake Part
                        gr.DrawString(rm.GetString("L2189"), Font2, _
                                                        Brushes.Black, 140 + nXoffset, 0 + nYoffset, SF1)
                        gr.DrawString(rm.GetString("L2107") & " " & sRiseTime & " -> " & sBedTime, Font3, Brushes.Black, 0 + nXoffset, 20 + nYoffset, SF2)
                    Case 3 'Sleep Part
                        gr.DrawString(rm.GetString("L2190"), Font2, _
                                                        Brushes.Black, 140 + nXoffset, 0 + nYoffset, SF1)
                        gr.DrawString(rm.GetString("L2107") & " " & sBedTime & " -> " & sRiseTime, Font3, Brushes.Black, 0 + nXoffset, 20 + nYoffset, SF2)
                End Select
                gr.DrawString(rm.GetString("L2108") & " = ", Font3, Brushes.Black, 0 + nXoffset, 40 + nYoffset, SF2)
                gr.DrawString(rm.GetString("L2109") & " = ", Font3, Brushes.Black, 0 + nXoffset, 50 + nYoffset, SF2)

                gr.DrawString(tCalcData.nQtyEffective.ToString, Font3, Brushes.Black, 140 + nXoffset, 40 + nYoffset, SF3)
                gr.DrawString(tCalcData.nQtyInvalid.ToString, Font3, Brushes.Black, 140 + nXoffset, 50 + nYoffset, SF3)

                ' The invalid share is taken over all counted readings: 3 invalid and 57 valid
                ' print 5.0 %.
                gr.DrawString(Format(tCalcData.nQtyInvalid / (tCalcData.nQtyEffective + tCalcData.nQtyInvalid) * 100, "##0.0") & " %", _
                                Font3, Brushes.Black, 200 + nXoffset, 50 + nYoffset, SF3)

                gr.DrawString("MIN   MEAN    MAX     SD     SE  CV(%)", Font3, Brushes.Black, _
                               100 + nXoffset, 70 + nYoffset + (10 * nKeta), SF2)

                gr.DrawString(rm.GetString("L2110"), Font3, Brushes.Black, 0 + nXoffset, 80 + nYoffset, SF2)
                gr.DrawString(rm.GetString("L2111"), Font3, Brushes.Black, 0 + nXoffset, 90 + nYoffset, SF2)
                gr.DrawString(rm.GetString("L2112"), Font3, Brushes.Black, 0 + nXoffset, 100 + nYoffset, SF2)
                gr.DrawString(rm.GetString("L2113"), Font3, Brushes.Black, 0 + nXoffset, 110 + nYoffset, SF2)

                ' Rows 0 to 3 are SYS, DIA, MAP and PUL in tCalcPart order, 10 units apart.
                For nKeta = 0 To 3
                    gr.DrawString(tCalcData.tCalcPart(nKeta).nMin, Font3, Brushes.Black, 120 + nXoffset, 80 + nYoffset + (10 * nKeta), SF3)
                    gr.DrawString(Format(tCalcData.tCalcPart(nKeta).fAve, "##0"), Font3, Brushes.Black, 160 + nXoffset, 80 + nYoffset + (10 * nKeta), SF3)
                    gr.DrawString(tCalcData.tCalcPart(nKeta).nMax, Font3, Brushes.Black, 200 + nXoffset, 80 + nYoffset + (10 * nKeta), SF3)
                    ' A period with one valid reading has NGDATA for SD, SE and CV, and these
                    ' print as dashes.
                    gr.DrawString(IIf(tCalcData.tCalcPart(nKeta).fSD = NGDATA, "---", Format(tCalcData.tCalcPart(nKeta).fSD, "##0.00")), Font3, Brushes.Black, 240 + nXoffset, 80 + nYoffset + (10 * nKeta), SF3)
                    gr.DrawString(IIf(tCalcData.tCalcPart(nKeta).fSE = NGDATA, "---", Format(tCalcData.tCalcPart(nKeta).fSE, "##0.00")), Font3, Brushes.Black, 280 + nXoffset, 80 + nYoffset + (10 * nKeta), SF3)
                    gr.DrawString(IIf(tCalcData.tCalcPart(nKeta).fCV = NGDATA, "---", Format(tCalcData.tCalcPart(nKeta).fCV, "##0.00")), Font3, Brushes.Black, 320 + nXoffset, 80 + nYoffset + (10 * nKeta), SF3)
                Next

                ' The total and partial blocks show both the awake and the sleep limits. The wake
                ' block shows only HpAIS/HpAID and the sleep block only HpSIS/HpSID, matching the
                ' limits CalcDataPart applies.
                Select Case nIndex
                    Case 0, 1
                        gr.DrawString(rm.GetString("L2114"), Font3, Brushes.Black, _
                                      0 + nXoffset, 130 + nYoffset, SF2)
                        gr.DrawString(rm.GetString("L2122"), Font3, Brushes.Black, _
                                      100 + nXoffset, 130 + nYoffset, SF2)
                        gr.DrawString(rm.GetString("L2123"), Font3, Brushes.Black, _
                                      100 + nXoffset, 140 + nYoffset, SF2)

                        gr.DrawString(_GraphStdVal.HpAIS.ToString & "/" & _
                                      _GraphStdVal.HpAID.ToString & _
                                      " mmHg", Font3, Brushes.Black, 240 + nXoffset, _
                                       130 + nYoffset, SF3)

                        gr.DrawString(_GraphStdVal.HpSIS.ToString & "/" & _
                                       _GraphStdVal.HpSID.ToString & " mmHg", Font3, Brushes.Black, _
                                       240 + nXoffset, 140 + nYoffset, SF3)

                        gr.DrawString(rm.GetString("L2115"), Font3, Brushes.Black, _
                                       0 + nXoffset, 155 + nYoffset, SF2)
                        gr.DrawString(rm.GetString("L2116"), Font3, Brushes.Black, _
                                       0 + nXoffset, 165 + nYoffset, SF2)

                        gr.DrawString(Format(tCalcData.fMaxPrsRate, "##0.0") & " %", Font3, Brushes.Black, _
                                        180 + nXoffset, 155 + nYoffset, SF3)
                        gr.DrawString(Format(tCalcData.fMinPrsRate, "##0.0") & " %", Font3, Brushes.Black, _
                                        180 + nXoffset, 165 + nYoffset, SF3)
                    Case 2 'Wake Part
                        gr.DrawString(rm.GetString("L2114"), Font3, Brushes.Black, _
                                      0 + nXoffset, 130 + nYoffset, SF2)
                        gr.DrawString(rm.GetString("L2122"), Font3, Brushes.Black, _
                                      100 + nXoffset, 130 + nYoffset, SF2)
                        gr.DrawString(_GraphStdVal.HpAIS.ToString & "/" & _
                                         _GraphStdVal.HpAID.ToString & " mmHg", Font3, Brushes.Black, _
                                          240 + nXoffset, 130 + nYoffset, SF3)
                        gr.DrawString(rm.GetString("L2115"), Font3, Brushes.Black, _
                                              0 + nXoffset, 155 + nYoffset, SF2)
                        gr.DrawString(rm.GetString("L2116"), Font3, Brushes.Black, _
                                           0 + nXoffset, 165 + nYoffset, SF2)

                        gr.DrawString(Format(tCalcData.fMaxPrsRate, "##0.0") & " %", Font3, Brushes.Black, _
                                        180 + nXoffset, 155 + nYoffset, SF3)
                        gr.DrawString(Format(tCalcData.fMinPrsRate, "##0.0") & " %", Font3, Brushes.Black, _
                                        180 + nXoffset, 165 + nYoffset, SF3)

                    Case 3 'Sleep Part
                        gr.DrawString(rm.GetString("L2114"), Font3, Brushes.Black, _
                                      0 + nXoffset, 130 + nYoffset, SF2)
                        gr.DrawString(rm.GetString("L2123"), Font3, Brushes.Black, _
                                          100 + nXoffset, 130 + nYoffset, SF2)
                        gr.DrawString(_GraphStdVal.HpSIS.ToString & "/" & _
                                       _GraphStdVal.HpSID.ToString & " mmHg", Font3, Brushes.Black, _
                                       240 + nXoffset, 130 + nYoffset, SF3)

                        gr.DrawString(rm.GetString("L2115"), Font3, Brushes.Black, _
                                          0 + nXoffset, 155 + nYoffset, SF2)
                        gr.DrawString(rm.GetString("L2116"), Font3, Brushes.Black, _
                                           0 + nXoffset, 165 + nYoffset, SF2)

                        gr.DrawString(Format(tCalcData.fMaxPrsRate, "##0.0") & " %", Font3, Brushes.Black, _
                                        180 + nXoffset, 155 + nYoffset, SF3)
                        gr.DrawString(Format(tCalcData.fMinPrsRate, "##0.0") & " %", Font3, Brushes.Black, _
                                        180 + nXoffset, 165 + nYoffset, SF3)
                    Case Else
                End Select

                ' Highest SYS, lowest SYS, highest DIA and lowest DIA, each with the time it was
                ' measured.
                gr.DrawString(rm.GetString("L2117"), Font3, Brushes.Black, _
                                              0 + nXoffset, 180 + nYoffset, SF2)
                gr.DrawString(tCalcData.fMaxPrsMax.ToString & " mmHg", Font3, Brushes.Black, _
                                 160 + nXoffset, 180 + nYoffset, SF3)
                gr.DrawString(ChgDateFormatToString(tCalcData.dtMaxPrsMax, sLang, sArea, True, True, False), Font3, Brushes.Black, _
                                        180 + nXoffset, 180 + nYoffset, SF2)

                gr.DrawString(rm.GetString("L2119"), Font3, Brushes.Black, _
                                              0 + nXoffset, 190 + nYoffset, SF2)
                gr.DrawString(tCalcData.fMaxPrsMin.ToString & " mmHg", Font3, Brushes.Black, _
                                160 + nXoffset, 190 + nYoffset, SF3)
                gr.DrawString(ChgDateFormatToString(tCalcData.dtMaxPrsMin, sLang, sArea, True, True, False), Font3, Brushes.Black, _
                                        180 + nXoffset, 190 + nYoffset, SF2)

                gr.DrawString(rm.GetString("L2118"), Font3, Brushes.Black, _
                                              0 + nXoffset, 200 + nYoffset, SF2)
                gr.DrawString(tCalcData.fMinPrsMax.ToString & " mmHg", Font3, Brushes.Black, _
                                160 + nXoffset, 200 + nYoffset, SF3)
                gr.DrawString(ChgDateFormatToString(tCalcData.dtMinPrsMax, sLang, sArea, True, True, False), Font3, Brushes.Black, _
                                        180 + nXoffset, 200 + nYoffset, SF2)

                gr.DrawString(rm.GetString("L2120"), Font3, Brushes.Black, _
                                              0 + nXoffset, 210 + nYoffset, SF2)
                gr.DrawString(tCalcData.fMinPrsMin.ToString & " mmHg", Font3, Brushes.Black, _
                                160 + nXoffset, 210 + nYoffset, SF3)
                gr.DrawString(ChgDateFormatToString(tCalcData.dtMinPrsMin, sLang, sArea, True, True, False), Font3, Brushes.Black, _
                                        180 + nXoffset, 210 + nYoffset, SF2)

            End If

            bRet = True

        Catch ex As Exception
            MsgBox("frmSummary:DispDataPart:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
        End Try

        Return True

    End Function
    ''' <summary>
    ''' Rebuilds the four tCalcData periods from the arrays that the caller has just filled. The
    ''' partial period is computed only when AnalyzeMode is 1, and the wake and sleep periods only
    ''' when rise and bed differ. Any runtime error shows a message and returns False.
    ''' </summary>
    Private Function CalcData() As Boolean
        CalcData = False
        On Error GoTo CalcData_Err
        Dim iPeriod As Integer
        Dim i As Integer

        Dim bKObjFlg As Boolean


        For iPeriod = LBound(tCalcData) To UBound(tCalcData)
            ' The period starts empty, so counts and rates of an earlier run are dropped, and
            ' Initialize rebuilds tCalcPart, dropping earlier sums. nMin starts at 99999 so the
            ' first valid reading replaces it.
            tCalcData(iPeriod) = New typCalcData
            tCalcData(iPeriod).Initialize()
            For i = LBound(tCalcData(iPeriod).tCalcPart) To UBound(tCalcData(iPeriod).tCalcPart)
                tCalcData(iPeriod).tCalcPart(i).nMax = 0
                tCalcData(iPeriod).tCalcPart(i).nMin = 99999
            Next

        Next
        ' Modes 1 and 2 take O values for every reading here; every other mode takes K values.
        bKObjFlg = IIf(_GraphStdVal.ModeKorO = 1 Or _GraphStdVal.ModeKorO = 2, True, False) '2010/07/13


        '' set SUM and count data of SummaryData
        CalcDataPart(bKObjFlg, tCalcData(0), tDataSA, tblMeasMain(0).StartAll, tblMeasMain(0).PeriodAll)
        If tblMeasMain(0).AnalyzeMode = 1 Then
            CalcDataPart(bKObjFlg, tCalcData(1), tDataSP, tblMeasMain(0).StartPart, tblMeasMain(0).PeriodPart)
        End If
        If sRiseTime <> sBedTime Then
            CalcDataPart(bKObjFlg, tCalcData(2), tDataSW, tblMeasMain(0).StartAll, tblMeasMain(0).PeriodAll)
            CalcDataPart(bKObjFlg, tCalcData(3), tDataSS, tblMeasMain(0).StartAll, tblMeasMain(0).PeriodAll)
        End If
        Return True
' CalcData was set to False at the start, so leaving through this handler reports failure.
CalcData_Err:
        MsgBox("CalcData_Err:" & Err.Description, MsgBoxStyle.Critical, rm.GetString("C4"))
        Exit Function

    End Function
    ''' <summary>
    ''' Fills one period in four passes over tData within the half-open window dtStart to dtStart +
    ''' nPeriod hours. Pass 1 collects sums, minimum, maximum and counts. Pass 2 collects squared
    ''' deviations. Pass 3 counts valid readings above the awake or sleep limits. Pass 4 finds the
    ''' SYS and DIA extremes with their times. bModeOsc picks O or K values throughout. Returns True
    ''' only when every pass completes.
    ''' </summary>
    Private Function CalcDataPart(ByVal bModeOsc As Boolean, _
                                  ByRef tCalcData As typCalcData, _
                                  ByVal tData() As clsMeasSub.tMeasSub, _
                                  ByVal dtStart As DateTime, _
                                  ByVal nPeriod As Integer) As Boolean
        Dim dtAwake As DateTime
        Dim dtSleep As DateTime
        Dim dtMeas As DateTime
        Dim EndDate As DateTime

        Dim nLoop As Integer
        Dim nMax As Integer

        CalcDataPart = False
        ' An array that is still Nothing leaves the period empty, and its block is not drawn.
        If tData Is Nothing Then Exit Function
        On Error GoTo CalcDataPart_Err
        EndDate = DateAdd(DateInterval.Hour, nPeriod, dtStart)

        nMax = UBound(tData)
        For nLoop = LBound(tData) To nMax

            ' Excluded readings count as invalid and are left out of every later pass.
            If dtStart <= tData(nLoop).MeasDateTime And tData(nLoop).MeasDateTime < EndDate Then
                '集計対象データ
                If tData(nLoop).Exclude = True Then
                    '' SYS or DIA or MAP or PUL is 無効の場合
                    tCalcData.nQtyInvalid = tCalcData.nQtyInvalid + 1
                Else
                    tCalcData.nQtyEffective = tCalcData.nQtyEffective + 1
                    '' SYS or DIA or MAP or PUL is 有効の場合
                    ''        データ数をカウント
                    With tCalcData.tCalcPart(0)
                        .lnSum += IIf(bModeOsc, tData(nLoop).OSys, tData(nLoop).KSys)
                        If IIf(bModeOsc, tData(nLoop).OSys, tData(nLoop).KSys) > .nMax Then .nMax = IIf(bModeOsc, tData(nLoop).OSys, tData(nLoop).KSys)
                        If IIf(bModeOsc, tData(nLoop).OSys, tData(nLoop).KSys) < .nMin Then
                            .nMin = IIf(bModeOsc, tData(nLoop).OSys, tData(nLoop).KSys)
                        End If
                    End With
                    With tCalcData.tCalcPart(1)
                        .lnSum += IIf(bModeOsc, tData(nLoop).ODia, tData(nLoop).KDia)
                        If IIf(bModeOsc, tData(nLoop).ODia, tData(nLoop).KDia) > .nMax Then .nMax = IIf(bModeOsc, tData(nLoop).ODia, tData(nLoop).KDia)
                        If IIf(bModeOsc, tData(nLoop).ODia, tData(nLoop).KDia) < .nMin Then .nMin = IIf(bModeOsc, tData(nLoop).ODia, tData(nLoop).KDia)
                    End With
                    With tCalcData.tCalcPart(2)
                        .lnSum += IIf(bModeOsc, tData(nLoop).OMap, tData(nLoop).KMap)
                        If IIf(bModeOsc, tData(nLoop).OMap, tData(nLoop).KMap) > .nMax Then .nMax = IIf(bModeOsc, tData(nLoop).OMap, tData(nLoop).KMap)
                        If IIf(bModeOsc, tData(nLoop).OMap, tData(nLoop).KMap) < .nMin Then .nMin = IIf(bModeOsc, tData(nLoop).OMap, tData(nLoop).KMap)
                    End With
                    With tCalcData.tCalcPart(3)
                        .lnSum += IIf(bModeOsc, tData(nLoop).OPul, tData(nLoop).KPul)
                        If IIf(bModeOsc, tData(nLoop).OPul, tData(nLoop).KPul) > .nMax Then .nMax = IIf(bModeOsc, tData(nLoop).OPul, tData(nLoop).KPul)
                        If IIf(bModeOsc, tData(nLoop).OPul, tData(nLoop).KPul) < .nMin Then .nMin = IIf(bModeOsc, tData(nLoop).OPul, tData(nLoop).KPul)
                    End With
                End If
            End If
        Next
        ''       Average Data
        '' SYS,DIA,MAP,PULの平均を出す。
        '' 有効データ数（tCalcData.nQtyEffective）で合計(tCalcData.Sys/DIA/MAP/PUL)を割る
        '' 有効データが無ければ、ERRORとする。
        If tCalcData.nQtyEffective = 0 Then
            Exit Function
        End If

        ' Each average is the integer sum over the valid count: 390 over 3 readings gives 130.
        tCalcData.tCalcPart(0).fAve = tCalcData.tCalcPart(0).lnSum / tCalcData.nQtyEffective
        tCalcData.tCalcPart(1).fAve = tCalcData.tCalcPart(1).lnSum / tCalcData.nQtyEffective
        tCalcData.tCalcPart(2).fAve = tCalcData.tCalcPart(2).lnSum / tCalcData.nQtyEffective
        tCalcData.tCalcPart(3).fAve = tCalcData.tCalcPart(3).lnSum / tCalcData.nQtyEffective

        For nLoop = LBound(tData) To UBound(tData)
            If dtStart <= tData(nLoop).MeasDateTime And tData(nLoop).MeasDateTime < EndDate Then
                '集計対象データ
                If tData(nLoop).Exclude = False Then
                    With tCalcData.tCalcPart(0)
                        .fSD = .fSD + ((IIf(bModeOsc, tData(nLoop).OSys, tData(nLoop).KSys) - tCalcData.tCalcPart(0).fAve) ^ 2)
                    End With
                    With tCalcData.tCalcPart(1)
                        .fSD = .fSD + ((IIf(bModeOsc, tData(nLoop).ODia, tData(nLoop).KDia) - tCalcData.tCalcPart(1).fAve) ^ 2)
                    End With
                    With tCalcData.tCalcPart(2)
                        .fSD = .fSD + ((IIf(bModeOsc, tData(nLoop).OMap, tData(nLoop).KMap) - tCalcData.tCalcPart(2).fAve) ^ 2)
                    End With
                    With tCalcData.tCalcPart(3)
                        .fSD = .fSD + ((IIf(bModeOsc, tData(nLoop).OPul, tData(nLoop).KPul) - tCalcData.tCalcPart(3).fAve) ^ 2)
                    End With
                End If

            End If
        Next

        '' SD算出
        '' ※印刷の定義書・・・=SQRT(SD / 有効データ数 –1)
        '' Sum（(データー平均) 2)を（有効データ数 – 1)で割り、その平方根を取る
        For nLoop = LBound(tCalcData.tCalcPart) To UBound(tCalcData.tCalcPart)
            If tCalcData.nQtyEffective > 1 Then
                tCalcData.tCalcPart(nLoop).fSD = Math.Sqrt(tCalcData.tCalcPart(nLoop).fSD / _
                                                           (tCalcData.nQtyEffective - 1))
                tCalcData.tCalcPart(nLoop).fSE = tCalcData.tCalcPart(nLoop).fSD / Math.Sqrt(tCalcData.nQtyEffective)
                tCalcData.tCalcPart(nLoop).fCV = (tCalcData.tCalcPart(nLoop).fSD / tCalcData.tCalcPart(nLoop).fAve) * 100
            Else
                tCalcData.tCalcPart(nLoop).fSD = NGDATA
                tCalcData.tCalcPart(nLoop).fSE = NGDATA
                tCalcData.tCalcPart(nLoop).fCV = NGDATA
            End If

        Next

        ' An empty or unparseable time leaves the default DateTime, which equals midnight in the
        ' same date frame. So two empty times compare equal, and the awake limits apply to every
        ' reading.
        If sRiseTime <> "" Then
            If IsDate(sRiseTime) Then
                dtAwake = CDate(sRiseTime)
                dtAwake = CDate(dtAwake.ToString("HH:mm:ss"))
            End If
        End If

        If sBedTime <> "" Then
            If IsDate(sBedTime) Then
                dtSleep = CDate(sBedTime)
                dtSleep = CDate(dtSleep.ToString("HH:mm:ss"))
            End If
        End If

        For nLoop = LBound(tData) To UBound(tData)
            If dtStart <= tData(nLoop).MeasDateTime And tData(nLoop).MeasDateTime < EndDate Then
                '集計対象データ
                If tData(nLoop).Exclude = False Then

                    ''Dawn Dataの算出
                    dtMeas = CDate(tData(nLoop).MeasDateTime.ToString("HH:mm:ss"))  '2010.06.09
                    ' Equal rise and bed times mean no sleep period, so every reading is tested
                    ' against HpAIS and HpAID.
                    If dtAwake = dtSleep Then
                        If IIf(bModeOsc, tData(nLoop).OSys, tData(nLoop).KSys) > _GraphStdVal.HpAIS Then
                            tCalcData.fMaxPrsRate = tCalcData.fMaxPrsRate + 1
                        End If
                        If IIf(bModeOsc, tData(nLoop).ODia, tData(nLoop).KDia) > _GraphStdVal.HpAID Then
                            tCalcData.fMinPrsRate = tCalcData.fMinPrsRate + 1
                        End If
                    ElseIf (dtAwake <= dtMeas And dtMeas < dtSleep) Or _
                           (dtAwake > dtSleep And (dtAwake <= dtMeas Or dtMeas < dtSleep)) Then
                        ' A rise time later than the bed time makes the awake span run from rise
                        ' time across midnight to bed time.
                        If IIf(bModeOsc, tData(nLoop).OSys, tData(nLoop).KSys) > _GraphStdVal.HpAIS Then
                            tCalcData.fMaxPrsRate = tCalcData.fMaxPrsRate + 1
                        End If
                        If IIf(bModeOsc, tData(nLoop).ODia, tData(nLoop).KDia) > _GraphStdVal.HpAID Then
                            tCalcData.fMinPrsRate = tCalcData.fMinPrsRate + 1
                        End If
                    Else
                        If IIf(bModeOsc, tData(nLoop).OSys, tData(nLoop).KSys) > _GraphStdVal.HpSIS Then
                            tCalcData.fMaxPrsRate = tCalcData.fMaxPrsRate + 1
                        End If
                        If IIf(bModeOsc, tData(nLoop).ODia, tData(nLoop).KDia) > _GraphStdVal.HpSID Then
                            tCalcData.fMinPrsRate = tCalcData.fMinPrsRate + 1
                        End If
                    End If
                End If
            End If
        Next

        '' 超過％の算出
        '' ※印刷の定義書・・・＝カウント数 / 有効データ数 * 100
        '' AWAKE/ SLEEPデータをカウントしたカウント数を（有効データ数）で割り、100をかけた値

        tCalcData.fMaxPrsRate = tCalcData.fMaxPrsRate / tCalcData.nQtyEffective * 100

        tCalcData.fMinPrsRate = tCalcData.fMinPrsRate / tCalcData.nQtyEffective * 100

        '' Max/Minの算出
        '' SYSとDIAの最大と最小を出す。
        tCalcData.fMaxPrsMax = 0
        tCalcData.fMinPrsMax = 0
        tCalcData.fMaxPrsMin = 99999
        tCalcData.fMinPrsMin = 99999

        For nLoop = LBound(tData) To UBound(tData)
            If dtStart <= tData(nLoop).MeasDateTime And tData(nLoop).MeasDateTime < EndDate Then
                If tData(nLoop).Exclude = False Then
                    'SYS
                    If IIf(bModeOsc, tData(nLoop).OSys, tData(nLoop).KSys) > tCalcData.fMaxPrsMax Then
                        tCalcData.fMaxPrsMax = IIf(bModeOsc, tData(nLoop).OSys, tData(nLoop).KSys)
                        tCalcData.dtMaxPrsMax = tData(nLoop).MeasDateTime
                    End If
                    If IIf(bModeOsc, tData(nLoop).OSys, tData(nLoop).KSys) < tCalcData.fMaxPrsMin Then
                        tCalcData.fMaxPrsMin = IIf(bModeOsc, tData(nLoop).OSys, tData(nLoop).KSys)
                        tCalcData.dtMaxPrsMin = tData(nLoop).MeasDateTime
                    End If
                    'DIA
                    If IIf(bModeOsc, tData(nLoop).ODia, tData(nLoop).KDia) > tCalcData.fMinPrsMax Then
                        tCalcData.fMinPrsMax = IIf(bModeOsc, tData(nLoop).ODia, tData(nLoop).KDia)
                        tCalcData.dtMinPrsMax = tData(nLoop).MeasDateTime
                    End If
                    If IIf(bModeOsc, tData(nLoop).ODia, tData(nLoop).KDia) < tCalcData.fMinPrsMin Then
                        tCalcData.fMinPrsMin = IIf(bModeOsc, tData(nLoop).ODia, tData(nLoop).KDia)
                        tCalcData.dtMinPrsMin = tData(nLoop).MeasDateTime
                    End If
                End If
            End If
        Next

        Return True
CalcDataPart_Err:
        MsgBox("CalcDataPart_Err:" & Err.Description, MsgBoxStyle.Critical, rm.GetString("C4"))
        Exit Function

    End Function
    Private Sub PrintHardCopy_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintHardCopy.PrintPage

    End Sub
End Class
