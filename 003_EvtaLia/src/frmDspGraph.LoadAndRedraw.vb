' Loads and redraws a graph window for one patient's measurement records. The caller first sets
' the patient, data IDs, draw mode, rise and bed times and, optionally, measurement rows. Load
' then labels the toolbar and grids, reads standard limits and the patient record, sets up
' controls for the draw mode, reads the main measurement records and, if no rows were handed in,
' the sub records, and finally fills the data list or averages and calls DispDrawGraph. Redraw
' repeats the read-and-draw sequence, always re-querying the sub records, and rebuilds the caption
' from a base saved during Load. Toolbar clicks print, open related windows, toggle panels and
' step the hit bar across graph points, while resize handlers rescale the hit bar and redraw when
' the graph size changes.
Option Strict Off
Option Explicit On 

Imports FarPoint.Win.Spread.CellType
Imports System.Resources
Imports ControlDB
Imports System.Text

Partial Public Class frmDspGraph
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Caption as it stands after Load has added the patient name and draw-mode text, before the
    ''' analysis-mode suffix is added. Redraw builds its caption from this value, so the suffix is
    ''' replaced rather than appended a second time.
    ''' </summary>
    Private _CaptionBase As String

#Region " プロパティ "
    ''' <summary>
    ''' These setters only store values in fields. Load reads the fields, so the setters must be
    ''' called before the form is shown.
    ''' </summary>
    Public WriteOnly Property PatientID() As Long
        Set(ByVal Value As Long)
            _PatientID = Value
        End Set
    End Property
    Public WriteOnly Property PatientName() As String
        Set(ByVal Value As String)
            _PatientName = Value
        End Set
    End Property
    ''' <summary>
    ''' Data IDs passed to MakeConditionMain and MakeConditionForSub, which build the WHERE text for
    ''' every main and sub record query in this file.
    ''' </summary>
    Public WriteOnly Property DataID() As String()
        Set(ByVal Value As String())
            _DataID = Value
        End Set
    End Property
    ''' <summary>
    ''' Untyped property: the setter converts any value to GraphDrawMode, and the getter returns the
    ''' stored mode.
    ''' </summary>
    Public Property DrawMode()
        Get
            DrawMode = lnDrawMode
        End Get
        Set(ByVal Value)
            lnDrawMode = CType(Value, clsGraphManager.GraphDrawMode)
        End Set
    End Property
    ''' <summary>
    ''' Rows set here are kept by Load, which then skips its own sub record query. Redraw erases
    ''' them and reads fresh rows.
    ''' </summary>
    Public WriteOnly Property MeasureResult() As clsMeasSub.tMeasSub()
        Set(ByVal Value() As clsMeasSub.tMeasSub)
            _MeasData = Value
        End Set
    End Property
    ''' <summary>
    ''' Untyped duplicates of the typed setters above; both write the same fields.
    ''' </summary>
    Public WriteOnly Property SetPatientID()
        Set(ByVal Value)
            _PatientID = Value
        End Set
    End Property
    Public WriteOnly Property SetPatientName()
        Set(ByVal Value)
            _PatientName = Value
        End Set
    End Property
    Public WriteOnly Property SetRise()
        Set(ByVal Value)
            _RiseTime = Value
        End Set
    End Property
    Public WriteOnly Property SetBed()
        Set(ByVal Value)
            _BedTime = Value
        End Set
    End Property
    Public WriteOnly Property SetDataID() As String()
        Set(ByVal Value() As String)
            _DataID = Value
        End Set
    End Property
#End Region

#Region " ﾌｫｰﾑをリフレッシュ "
    ''' <summary>
    ''' Re-reads the main and sub records for _DataID and redraws the graph without setting up the
    ''' controls again. It depends on Load having set _CaptionBase.
    ''' </summary>
    Public Sub Redraw()
        Dim lngCount As Long
        Dim SelectClause As String
        Dim strErrInfo As String

        ' Both arrays are cleared before the queries. If a query fails, the form is left without
        ' the earlier data.
        Erase _MeasMain
        Erase _MeasData

        SelectClause = MakeConditionMain(_DataID)
        ' On a failed read, the error text is shown in a critical message and the redraw stops
        ' before anything is drawn.
        If Not objDB.MeasMain.GetData(SelectClause, _MeasMain, lngCount, strErrInfo) Then
            MsgBox(strErrInfo, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Sub
        End If
        ' When exactly two main records come back, they must cover the same total period.
        ' Otherwise a warning is shown and nothing is redrawn.
        If lngCount = 2 Then
            If _MeasMain(0).PeriodAll <> _MeasMain(1).PeriodAll Then
                MsgBox(rm.GetString("M1001"), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, rm.GetString("C2"))
                Exit Sub
            End If
        End If

        ' The first main record supplies the analysis mode, start dates and periods for the whole
        ' graph.
        nAnalyzeMode = _MeasMain(0).AnalyzeMode
        sStartDate = ChgDateFormatToString(_MeasMain(0).StartAll, sLang, sArea, True, True, True)
        sStartPart = ChgDateFormatToString(_MeasMain(0).StartPart, sLang, sArea, True, True, True)
        nPeriodPart = _MeasMain(0).PeriodPart
        nPeriodAll = _MeasMain(0).PeriodAll

        ' Only modes other than CircadianRhythm, HBIAnalysis and AveTrend show the analysis-mode
        ' suffix. It is rebuilt from _CaptionBase so repeated redraws do not stack suffixes.
        If (lnDrawMode <> clsGraphManager.GraphDrawMode.CircadianRhythm) And _
                (lnDrawMode <> clsGraphManager.GraphDrawMode.HBIAnalysis) And _
                (lnDrawMode <> clsGraphManager.GraphDrawMode.AveTrend) Then
            Me.Text = _CaptionBase & "  " & rm.GetString("L2081") & ":" & IIf(nAnalyzeMode = 1, rm.GetString("L2080"), rm.GetString("L2069"))
        End If

        ' The graph-type modes order sub records by ID alone. Any other mode orders them by
        ' measurement time, then ID.
        Select Case lnDrawMode
            Case clsGraphManager.GraphDrawMode.Trend, clsGraphManager.GraphDrawMode.AveTrend, _
                        clsGraphManager.GraphDrawMode.Correlation, clsGraphManager.GraphDrawMode.HistGrams, _
                        clsGraphManager.GraphDrawMode.CircadianRhythm, clsGraphManager.GraphDrawMode.HBIAnalysis
                SelectClause = MakeConditionForSub(_DataID) & _
                    " ORDER BY ID"
            Case Else
                SelectClause = MakeConditionForSub(_DataID) & _
                    " ORDER BY MeasDateTime, ID"
        End Select
        If Not objDB.MeasSub.GetData(SelectClause, _MeasData, lngCount, strErrInfo) Then
            MsgBox(strErrInfo, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Sub
        End If

        ' AveTrend fills the averages grid instead of the data list and does not recompute
        ' sStartDate here.
        If lnDrawMode <> clsGraphManager.GraphDrawMode.AveTrend Then
            Disp_DataList(_MeasMain(0).StartAll, _MeasMain(0).PeriodAll)
            sStartDate = ChgDateFormatToString(_MeasMain(0).StartAll, sLang, sArea, True, True, True)
        Else
            CalcAndDispAverages()
        End If
        ' A partial period is passed only when the analysis mode is nonzero. For example, mode 0
        ' passes 0, and mode 1 with PeriodPart 12 passes 12.
        DispDrawGraph(nAnalyzeMode, sStartDate, sStartPart, nPeriodAll, IIf(nAnalyzeMode = 0, 0, nPeriodPart), _RiseTime, _BedTime)

        ' The temporary picture boxes keep the current graph images, which the print button later
        ' sends to Graph_Print.
        picTmp1.Image = picGraph.Image
        picTmp2.Image = picGraphSub.Image
    End Sub
#End Region

#Region " フォームロード "
    ''' <summary>
    ''' Any failed read jumps to QuitLoad, which enables tmrKill instead of finishing the load. An
    ''' unexpected exception shows its message and falls through to reset the cursor.
    ''' </summary>
    Private Sub frmDspGraph_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim strTemp As String
            Dim lngCount As Long
            Dim lngResult As Long
            Dim strErrorInfo As String
            Dim SelectClause As String
            Dim bResult As Boolean
            Dim j As Integer
            Dim c As FarPoint.Win.Spread.Column

            Cursor = Cursors.WaitCursor

            ' The tlbBtnGraph18 button is hidden for any language other than "ja". Whatever the
            ' language, the next line leaves it disabled.
            If sLang <> "ja" Then
                tlbBtnGraph18.Enabled = False
                tlbBtnGraph18.Visible = False
            Else
                tlbBtnGraph18.ToolTipText = rm.GetString("L2195")
            End If

            tlbBtnGraph18.Enabled = False

            '▼出力データテーブルのヘッダ作成 @@@20040101
            tlbBtnGraph2.Enabled = False
            ' The sub graph, splitter and value label start hidden. Correlation mode relies on
            ' picGraphSub for its second half.
            picGraphSub.Visible = False
            spltGraph.Visible = False
            lblGraphVal.Visible = False
            tlbBtnGraph1.ToolTipText = rm.GetString("L2074")
            tlbBtnGraph2.ToolTipText = rm.GetString("L2064")
            tlbBtnGraph3.ToolTipText = rm.GetString("L2075")
            tlbBtnGraph4.ToolTipText = rm.GetString("L2033")
            tlbBtnGraph5.ToolTipText = rm.GetString("L2077")
            tlbBtnGraph11.ToolTipText = rm.GetString("L2078")
            tlbBtnGraph12.ToolTipText = rm.GetString("L2079")
            ' Users whose Authority is below 20 cannot use the first two toolbar buttons.
            If Authority < 20 Then
                tlbBtnGraph1.Enabled = False
                tlbBtnGraph2.Enabled = False
            End If

            ' Only the listed columns get localized headers. Columns 1 to 5 keep their design-time
            ' labels.
            With vasMeas2
                c = .ActiveSheet.Columns(0) : c.Label = rm.GetString("L2088")
                c = .ActiveSheet.Columns(6) : c.Label = rm.GetString("L2089")
                c = .ActiveSheet.Columns(7) : c.Label = rm.GetString("L2090")
                c = .ActiveSheet.Columns(8) : c.Label = rm.GetString("L2091")
                c = .ActiveSheet.Columns(9) : c.Label = rm.GetString("L2092")
                c = .ActiveSheet.Columns(10) : c.Label = rm.GetString("L2093")
            End With
            c = spdAve.ActiveSheet.Columns(0) : c.Label = rm.GetString("L2088")
            c = spdAve.ActiveSheet.Columns(1) : c.Label = rm.GetString("L2108")

            '5.基準値を取得
            If Not objDB.GraphStdVal.GetData(_GraphStdVal, lngCount, strErrorInfo) Then
                ' If the standard limit values cannot be read, the error is shown and the form
                ' goes to QuitLoad.
                MsgBox(strErrorInfo, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, _
                    rm.GetString("C4"))
                GoTo QuitLoad
            End If

            strTemp = _PatientName
            Me.Text &= " " & strTemp

            '6.患者基本情報を取得
            If Not objDB.Patient.GetData("WHERE ID = " & _PatientID, _PatientData, lngResult, strErrorInfo) Then
                ' The patient is looked up by _PatientID. A failed read ends the load the same
                ' way.
                MsgBox(strErrorInfo, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, _
                    rm.GetString("C4"))
                GoTo QuitLoad
            End If

            ' The patient's own limits replace the standard ones only when the count from the
            ' standard-value read is 1 and the patient's TmHi is nonzero.
            If (lngCount = 1) And (_PatientData(0).TmHi <> 0) Then
                _GraphStdVal.TmHi = _PatientData(0).TmHi
                _GraphStdVal.BpLo = _PatientData(0).BpLo
                _GraphStdVal.BpHi = _PatientData(0).BpHi
                _GraphStdVal.DpLo = _PatientData(0).DpLo
                _GraphStdVal.DpHi = _PatientData(0).DpHi
                _GraphStdVal.PulLo = _PatientData(0).PulLo
                _GraphStdVal.PulHi = _PatientData(0).PulHi
            End If

            ' The box is checked when the patient record is not marked Exclude. The hit-bar
            ' buttons consult it when deciding whether to skip excluded points.
            chkException.Checked = Not _PatientData(0).Exclude

            ' Outside Trend and AveTrend the control and lower panels are hidden. The combo and
            ' check arrays are then never built, so their change handlers stay unattached.
            If (lnDrawMode <> clsGraphManager.GraphDrawMode.Trend) And _
                (lnDrawMode <> clsGraphManager.GraphDrawMode.AveTrend) Then
                pnlControl.Visible = False
                pnlLower.Visible = False
                spltData.Visible = False
            Else
                cmbSpan = New ComboBox() {cmbX1, cmbY1L, cmbY1H, cmbY2L, cmbY2H}
                For j = 0 To cmbSpan.Length - 1
                    AddHandler cmbSpan(j).SelectedIndexChanged, AddressOf Me.cmbspan_SelectedIndexChanged
                Next

                chkSelectData = New CheckBox() {chkSYS, chkDIA, chkMAP, chkPulse, chkDP}
                For j = 0 To chkSelectData.Length - 1
                    AddHandler chkSelectData(j).CheckedChanged, AddressOf Me.chkSelectData_CheckedChanged
                Next
            End If

            ' The graph fills the main panel below the toolbar. In Correlation mode the resize
            ' handler halves this height.
            picGraph.Height = pnlMain.Height - tlbMain.Height

            strTemp = _PatientName
            tlbBtnGraph3.Enabled = False
            tlbBtnGraph4.Enabled = False

            ' Each mode adds its own caption text and chooses which toolbar buttons stay usable.
            ' Every listed mode except Trend and AveTrend hides the hit-bar buttons.
            Select Case lnDrawMode
                Case clsGraphManager.GraphDrawMode.Trend
                    Me.Text &= " " & rm.GetString("L2082")
                    tlbBtnGraph3.Enabled = True
                    tlbBtnGraph4.Enabled = True
                    ' The flag is True only while the standard values are written into the combos.
                    ' Each combo index is the stored value minus one, so a TmHi of 24 selects
                    ' index 23.
                    bBackToStdFlg = True
                    cmbX1.SelectedIndex = _GraphStdVal.TmHi - 1
                    cmbY1L.SelectedIndex = _GraphStdVal.BpLo - 1
                    cmbY1H.SelectedIndex = _GraphStdVal.BpHi - 1
                    cmbY2L.SelectedIndex = _GraphStdVal.DpLo - 1
                    cmbY2H.SelectedIndex = _GraphStdVal.DpHi - 1
                    bBackToStdFlg = False
                    vasMeas2.Visible = True
                    spdAve.Visible = False

                Case clsGraphManager.GraphDrawMode.AveTrend
                    Me.Text &= " " & rm.GetString("L2184")
                    tlbBtnGraph3.Enabled = True
                    tlbBtnGraph4.Enabled = True
                    bBackToStdFlg = True
                    cmbX1.SelectedIndex = _GraphStdVal.TmHi - 1
                    cmbY1L.SelectedIndex = _GraphStdVal.BpLo - 1
                    cmbY1H.SelectedIndex = _GraphStdVal.BpHi - 1
                    cmbY2L.SelectedIndex = _GraphStdVal.DpLo - 1
                    cmbY2H.SelectedIndex = _GraphStdVal.DpHi - 1
                    ' AveTrend has no second Y range and no DP series, so those combos, labels and
                    ' check box are hidden. The averages grid replaces the measurement grid.
                    cmbY2L.Enabled = False : cmbY2H.Enabled = False
                    cmbY2L.Visible = False : cmbY2H.Visible = False
                    Label6.Visible = False : Label7.Visible = False
                    bBackToStdFlg = False
                    vasMeas2.Visible = False
                    spdAve.Visible = True
                    chkDP.Visible = False : lblDP.Visible = False

                Case clsGraphManager.GraphDrawMode.Correlation
                    Me.Text &= " " & rm.GetString("L2083")
                    tlbBtnGraph4.Enabled = True
                    tlbBtnGraph11.Visible = False
                    tlbBtnGraph12.Visible = False
                Case clsGraphManager.GraphDrawMode.HistGrams
                    Me.Text &= " " & rm.GetString("L2084")
                    tlbBtnGraph4.Enabled = True
                    tlbBtnGraph11.Visible = False
                    tlbBtnGraph12.Visible = False
                Case clsGraphManager.GraphDrawMode.CircadianRhythm
                    Me.Text &= " " & rm.GetString("L2085")
                    tlbBtnGraph4.Enabled = True
                    tlbBtnGraph11.Visible = False
                    tlbBtnGraph12.Visible = False
                Case clsGraphManager.GraphDrawMode.HBIAnalysis
                    Me.Text &= " HBI"
                    tlbBtnGraph4.Enabled = True
                    tlbBtnGraph11.Visible = False
                    tlbBtnGraph12.Visible = False
            End Select

            ' Measurements handed in through MeasureResult are kept. The main records are always
            ' read for the selected data IDs.
            SelectClause = MakeConditionMain(_DataID)

            ' The main records are read even when measurements were handed in through
            ' MeasureResult.
            If Not objDB.MeasMain.GetData(SelectClause, _MeasMain, lngResult, strErrorInfo) Then
                MsgBox(strErrorInfo, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, rm.GetString("C4"))
                GoTo QuitLoad
            End If
            ' Two main records with different total periods set bDispSelSection and abort the load
            ' through QuitLoad. Any other result clears the flag.
            If lngResult = 2 Then
                If _MeasMain(0).PeriodAll <> _MeasMain(1).PeriodAll Then
                    MsgBox(rm.GetString("M1001"), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, rm.GetString("C2"))
                    bDispSelSection = True
                    GoTo QuitLoad
                End If
            End If
            bDispSelSection = False

            ' A zero total period means there is nothing to plot, so the load is abandoned.
            If _MeasMain(0).PeriodAll = 0 Then
                MsgBox(rm.GetString("M1029"), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, rm.GetString("C2"))
                GoTo QuitLoad
            End If
            '13.解析モードを取得
            nAnalyzeMode = _MeasMain(0).AnalyzeMode
            '14.開始年月日（部分）を取得
            sStartPart = ChgDateFormatToString(_MeasMain(0).StartPart, sLang, sArea, True, True, True)
            '15.選択期間（部分）を取得
            nPeriodPart = _MeasMain(0).PeriodPart
            '16.選択期間（全体）を取得
            nPeriodAll = _MeasMain(0).PeriodAll

            ' The caption is saved here, before the analysis-mode suffix is added, so Redraw can
            ' rebuild it.
            _CaptionBase = Me.Text
            If (lnDrawMode <> clsGraphManager.GraphDrawMode.CircadianRhythm) And _
                (lnDrawMode <> clsGraphManager.GraphDrawMode.HBIAnalysis) And _
                (lnDrawMode <> clsGraphManager.GraphDrawMode.AveTrend) Then
                Me.Text &= "  " & rm.GetString("L2081") & ":" & IIf(nAnalyzeMode = 1, rm.GetString("L2080"), rm.GetString("L2069"))
            End If

            ' Sub records are queried only when MeasureResult supplied none, using the same
            ' mode-dependent ordering as Redraw.
            If (_MeasData Is Nothing) OrElse (_MeasData.Length <= 0) Then
                Select Case lnDrawMode
                    Case clsGraphManager.GraphDrawMode.Trend, clsGraphManager.GraphDrawMode.AveTrend, _
                                clsGraphManager.GraphDrawMode.Correlation, clsGraphManager.GraphDrawMode.HistGrams, _
                                clsGraphManager.GraphDrawMode.CircadianRhythm, clsGraphManager.GraphDrawMode.HBIAnalysis
                        SelectClause = MakeConditionForSub(_DataID) & _
                            " ORDER BY ID"
                    Case Else
                        SelectClause = MakeConditionForSub(_DataID) & _
                            " ORDER BY MeasDateTime, ID"
                End Select
                bResult = objDB.MeasSub.GetData(SelectClause, _MeasData, lngResult, strErrorInfo)
                If Not bResult Then
                    MsgBox(strErrorInfo, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, rm.GetString("C4"))
                    GoTo QuitLoad
                End If
            End If

            ' sStartDate is set only on the non-AveTrend path. AveTrend draws with whatever value
            ' sStartDate already holds.
            If lnDrawMode <> clsGraphManager.GraphDrawMode.AveTrend Then
                Call Disp_DataList(_MeasMain(0).StartAll, _MeasMain(0).PeriodAll)
                sStartDate = ChgDateFormatToString(_MeasMain(0).StartAll, sLang, sArea, True, True, True)
            Else
                Call CalcAndDispAverages()
            End If

            ' And binds tighter than Or here. The hit-bar buttons are disabled when the grid for
            ' the current mode, vasMeas2 for Trend or spdAve for AveTrend, has no rows.
            If (lnDrawMode = clsGraphManager.GraphDrawMode.Trend) And (vasMeas2.ActiveSheet.RowCount = 0) Or _
                (lnDrawMode = clsGraphManager.GraphDrawMode.AveTrend) And (spdAve.ActiveSheet.RowCount = 0) Then
                tlbBtnGraph11.Enabled = False
                tlbBtnGraph12.Enabled = False
            End If

            '@@@20090928 CHANGE START
            'グラフ全体を表示する。
            DispDrawGraph(nAnalyzeMode, sStartDate, sStartPart, nPeriodAll, _
                    IIf(nAnalyzeMode = 0, 0, nPeriodPart), _RiseTime, _BedTime)
            '@@@20090928 CHANGE E N D

            bFirstDraw = True

        Catch exp As System.Exception
            MsgBox("frmDspGraph:frmDspGraph_Load:" & exp.Message, _
                MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, rm.GetString("C4"))
        End Try
        Cursor = Cursors.Default
        Exit Sub
QuitLoad:
        tmrKill.Enabled = True
    End Sub
#End Region

    '---------------------------------------------------------------------------
    '    サイズ変更時処理
    '---------------------------------------------------------------------------
    Private Sub frmDspGraph_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' In Correlation mode the two graphs split the space below the toolbar. A 600-pixel panel
        ' with a 40-pixel toolbar gives each graph 280 pixels.
        If lnDrawMode = clsGraphManager.GraphDrawMode.Correlation Then
            picGraph.Height = (pnlMain.Height - tlbMain.Height) / 2
            picGraphSub.Height = picGraph.Height
        End If
    End Sub

    '---------------------------------------------------------------------------
    '    ツールバーのボタンのクリック
    '---------------------------------------------------------------------------
    Private Sub tlbMain_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbMain.ButtonClick
        ' The case values are positions in tlbMain.Buttons, not button names, so reordering the
        ' toolbar changes which action runs.
        Dim bFind As Boolean
        Dim j As Integer
        Dim iPoint As Integer
        Dim bNmrFlg As Boolean

        Select Case tlbMain.Buttons.IndexOf(e.Button)
            Case 1      '印刷
                picTmp1.Image = picGraph.Image
                picTmp2.Image = picGraphSub.Image

                ' The printed range runs from StartAll for PeriodAll hours. For example, a start
                ' of 10:00 with PeriodAll 48 ends at 10:00 two days later.
                Call objPrint.Graph_Print(_MeasMain(0), _MeasMain(0).StartAll, DateAdd(DateInterval.Hour, _MeasMain(0).PeriodAll, _MeasMain(0).StartAll), _
                        _PatientData(0), picTmp1.Image, picTmp2.Image)

            Case 2      '印刷設定
                ' Any open print-settings form is closed and replaced, so it always opens with
                ' this graph's values. Partial start and period are passed only when AnalyzeMode
                ' is 1.
                If Not fmSetPrint Is Nothing Then
                    fmSetPrint.Close()
                    fmSetPrint = Nothing
                End If
                fmSetPrint = New frmSetPrint
                With fmSetPrint
                    .SetPreview = False
                    .SetPatientID = _PatientID
                    .SetDataID = _DataID
                    .SetRise = _RiseTime
                    .SetBed = _BedTime
                    .StartDate = _MeasMain(0).StartAll
                    .PeriodAll = _MeasMain(0).PeriodAll
                    If _MeasMain(0).AnalyzeMode = 1 Then
                        .StartPart = _MeasMain(0).StartPart
                        .PeriodPart = _MeasMain(0).PeriodPart
                    End If
                    .MdiParent = fmMain
                    .Show()
                    .WindowState = FormWindowState.Normal
                End With

            Case 3      '表示形式変更
                ' Only Trend, HBIAnalysis and AveTrend let this button flip the lower panel and
                ' splitter.
                If (lnDrawMode <> clsGraphManager.GraphDrawMode.Trend) And _
                    (lnDrawMode <> clsGraphManager.GraphDrawMode.HBIAnalysis) And _
                    (lnDrawMode <> clsGraphManager.GraphDrawMode.AveTrend) Then Exit Sub

                pnlLower.Visible = Not pnlLower.Visible
                spltData.Visible = Not spltData.Visible

            Case 4      '選択区間変更
                ' Only one section-change window is kept. A second click just focuses the existing
                ' one.
                If Not fmChgSelSection Is Nothing Then
                    fmChgSelSection.Focus()
                    Exit Sub
                End If
                fmChgSelSection = New frmChgSelSection
                fmChgSelSection.MdiParent = fmMain
                fmChgSelSection.SetDataID = _DataID
                fmChgSelSection.SetPatientInfo = _PatientName
                fmChgSelSection.SetParent = Me
                fmChgSelSection.Show()
                fmChgSelSection.WindowState = FormWindowState.Normal

            Case 5      '閉じる
                Me.Close()
            Case 11     'ヒット分析バー：前　
                ' Moves the hit bar back one point. When the exception box is unchecked, points
                ' flagged bExclude are skipped: from point 5, with 4 and 3 excluded and 2 not, the
                ' bar lands on 2. If no earlier point qualifies, the bar stays where it was. At
                ' point 0, iPoint keeps its default of 0.
                If HitDataPoint > 0 Then
                    bFind = False
                    iPoint = HitDataPoint - 1
                    If lnDrawMode <> clsGraphManager.GraphDrawMode.AveTrend Then
                        If Not _GraphData Is Nothing AndAlso _GraphData.Length > 0 Then
                            If Not chkException.Checked And _GraphData(iPoint).bExclude Then
                                If iPoint > 0 Then
                                    For j = iPoint - 1 To 0 Step -1
                                        If Not _GraphData(j).bExclude Then
                                            bFind = True
                                            iPoint = j
                                            Exit For
                                        End If
                                    Next
                                    If Not bFind Then
                                        iPoint = HitDataPoint
                                    End If
                                Else
                                    iPoint = HitDataPoint
                                End If
                            End If
                        End If
                    Else
                        ' In AveTrend, entries with a count of zero or less are skipped. The empty
                        ' entry's list row is passed to DataListBackColorSet before the search.
                        If Not _AveData Is Nothing AndAlso _AveData.Length > 0 Then
                            If _AveData(iPoint).iNum <= 0 Then
                                DataListBackColorSet(iPoint)
                                If iPoint > 0 Then
                                    For j = iPoint - 1 To 0 Step -1
                                        If _AveData(j).iNum > 0 Then
                                            bFind = True
                                            iPoint = j
                                            Exit For
                                        End If
                                    Next
                                    If Not bFind Then
                                        iPoint = HitDataPoint
                                    End If
                                Else
                                    iPoint = HitDataPoint
                                End If
                            End If
                        End If
                    End If
                End If
                HitDataPoint = iPoint
                Move_HitBar(HitDataPoint)
                DataListBackColorSet(HitDataPoint)

            ' Moves the hit bar forward with the same skipping rules as the previous button. At
            ' the last point, iPoint is reset to the current point.
            Case 12     'ヒット分析バー：次　
                bFind = False
                iPoint = HitDataPoint + 1
                If lnDrawMode <> clsGraphManager.GraphDrawMode.AveTrend Then
                    If HitDataPoint < _GraphData.Length - 1 Then
                        If Not _GraphData Is Nothing AndAlso _GraphData.Length > 0 Then
                            If Not chkException.Checked And _GraphData(iPoint).bExclude Then
                                If iPoint < _GraphData.Length - 1 Then
                                    For j = iPoint + 1 To _GraphData.Length - 1
                                        If Not _GraphData(j).bExclude Then
                                            bFind = True
                                            iPoint = j
                                            Exit For
                                        End If
                                    Next
                                    If Not bFind Then
                                        iPoint = HitDataPoint
                                    End If
                                Else
                                    iPoint = HitDataPoint
                                End If
                            End If
                        End If
                    Else
                        iPoint = HitDataPoint
                    End If
                Else
                    If HitDataPoint < _AveData.Length - 1 Then
                        If Not _AveData Is Nothing AndAlso _AveData.Length > 0 Then
                            ' An entry marked bEnd at the next position stops the handler, leaving
                            ' the bar and list colours unchanged.
                            If _AveData(iPoint).bEnd Then
                                Exit Sub
                            End If
                            If _AveData(iPoint).iNum <= 0 Then
                                DataListBackColorSet(iPoint)
                                ' The search ends on the first later entry with a positive count.
                                ' If none is found, the bar goes back to the current point.
                                For j = iPoint + 1 To _AveData.Length - 1
                                    If _AveData(j).iNum > 0 Then
                                        bFind = True
                                        iPoint = j
                                        Exit For
                                    End If
                                    iPoint = HitDataPoint
                                    If Not bFind Then
                                        iPoint = HitDataPoint
                                    End If
                                Next
                            End If
                        End If
                    Else
                        iPoint = HitDataPoint
                    End If
                End If
                HitDataPoint = iPoint
                Move_HitBar(HitDataPoint)
                DataListBackColorSet(HitDataPoint)

            Case 18     'アプライアンス
                ' If any main record came from a machine other than "TM-2431", the user must
                ' confirm before continuing.
                For j = 0 To UBound(_MeasMain)
                    If Not _MeasMain(j).MeasMach = "TM-2431" Then
                        bNmrFlg = True
                        Exit For
                    End If
                Next

                If bNmrFlg Then
                    '収集通常データ
                    If MsgBox(rm.GetString("M1107"), MsgBoxStyle.OKCancel + MsgBoxStyle.Exclamation, rm.GetString("C2")) _
                           = MsgBoxResult.Cancel Then
                        Exit Sub
                    End If
                End If

                '収集時間の長さがデフォルトの24時間より短いかをチェックする
                If DateDiff(DateInterval.Hour, _MeasData(LBound(_MeasData)).MeasDateTime, _
                            _MeasData(UBound(_MeasData)).MeasDateTime) < 24 Then
                    ' DateDiff counts hour boundaries between the first and last sub record. For
                    ' example, 08:00 to 07:30 the next day gives 23, which triggers this
                    ' confirmation.
                    If MsgBox(rm.GetString("M1108"), MsgBoxStyle.OKCancel + MsgBoxStyle.Exclamation, rm.GetString("C2")) _
                           = MsgBoxResult.Cancel Then
                        Exit Sub
                    End If
                End If

                ' A single frmAppInsurance is reused. An open one receives the new IDs and redraws
                ' instead of opening another window.
                If IsNothing(fmAppInsurance) Then
                    fmAppInsurance = New frmAppInsurance
                    With fmAppInsurance
                        .MdiParent = fmMain
                        .SetPatientID = _PatientID
                        .SetDataID = _DataID
                        .Show()
                        .WindowState = FormWindowState.Normal
                    End With
                Else
                    With fmAppInsurance
                        .SetPatientID = _PatientID
                        .SetDataID = _DataID
                        .ReDraw()
                        .Focus()
                    End With
                End If
        End Select
    End Sub

    Private Sub frmDspGraph_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
        ' The graph size recorded here is the reference picGraph_Resize uses to rescale the hit
        ' bar's position.
        nX = picGraph.Width
        nY = picGraph.Height
    End Sub

    Private Sub picGraph_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles picGraph.Resize
        ' Until a layout pass has recorded a width, nX is 0, and the ratio below would divide by
        ' it.
        If nX = 0 Then Exit Sub

        ' The bar is 90 percent of the graph height and offset by 5 percent, so it sits centered.
        ' A 400-pixel graph gets a 360-pixel bar starting 20 pixels below the graph top.
        picHitBar.Height = picGraph.Height * 0.9
        picHitBar.Top = picGraph.Top + picGraph.Height * 0.05
        picHitBar.Left = pnlMain.Width * (picHitBar.Left / nX)

        ' The graph is redrawn only when its size has actually changed and both sides are nonzero,
        ' and only if sub records are loaded.
        If (Me.picW <> picGraph.Size.Width) Or (Me.picH <> picGraph.Size.Height) Then
            If (picGraph.Size.Width <> 0) And (picGraph.Size.Height <> 0) Then
                If _MeasData Is Nothing = False Then
                    If _MeasData.Length > 0 Then
                        '@@@20090928 CHANGE START
                        'グラフ全体を表示する。
                        DispDrawGraph(nAnalyzeMode, sStartDate, sStartPart, nPeriodAll, _
                            IIf(nAnalyzeMode = 0, 0, nPeriodPart), _RiseTime, _BedTime)
                        '@@@20090928 CHANGE E N D
                    End If
                End If
            End If
        End If
        ' The size is stored even when no redraw happened, so the next resize compares against the
        ' current size.
        Me.picW = picGraph.Size.Width : Me.picH = picGraph.Size.Height
    End Sub

End Class
