' Loads one patient's record, the standard graph settings, the main measurement records and their
' sub measurement rows, then draws a long-trend graph and fills the vasMeas2 list of readings. The
' caller must set the write-only properties before the form loads, because Load reads lPatientID,
' sPatientName and sDataID. Load runs its fetches in a fixed order and closes the form on the
' first failure; if the main records disagree on PeriodAll it skips drawing and hands control to
' tmrKill, which closes the form and opens the section-change form. Combo, checkbox, scroll and
' reset handlers redraw through GraphDraw and copy picGraph.Image into picTmp1 for printing, while
' bBackToStdFlg stops them from acting while the combos are being set from code. Holding the
' pointer still inside the graph arms tmrLookUp, which shows the values under it.
Option Strict Off
Option Explicit On 
Imports ControlDB.clsPatient
Imports ControlDB.clsComment
Imports ControlDB.clsGraphStdVal
Imports ControlDB.clsMeasMain
Imports ControlDB.clsMeasSub
Imports ControlDB.clsMeasDataPol
Imports ControlDB.clsOption
Imports ControlDB.clsConstMaster
Imports ControlDB.clsAppInsurance
Imports System.Runtime.InteropServices
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Resources
Imports CommABPM

Partial Public Class frmDspLongTrend
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used in the WHERE clause of the patient fetch in Load and in SetSpanToPatient, and passed on
    ''' to the print-settings and insurance forms.
    ''' </summary>
    Public WriteOnly Property PatientID() As Int64
        Set(ByVal Value As Int64)
            lPatientID = Value
        End Set
    End Property

    Public WriteOnly Property PatientName() As String
        Set(ByVal Value As String)
            sPatientName = Value
        End Set
    End Property

    ''' <summary>
    ''' Handed to MakeConditionMain and MakeConditionForSub to build both measurement queries, and
    ''' passed on unchanged to child forms.
    ''' </summary>
    Public WriteOnly Property DataID() As String()
        Set(ByVal Value As String())
            sDataID = Value
        End Set
    End Property

    ''' <summary>
    ''' This and SetBedTime are only stored here and forwarded to the print-settings form in toolbar
    ''' case 2.
    ''' </summary>
    Public WriteOnly Property SetRiseTime() As String
        Set(ByVal Value As String)
            _RiseTime = Value
        End Set
    End Property

    Public WriteOnly Property SetBedTime() As String
        Set(ByVal Value As String)
            _BedTime = Value
        End Set
    End Property

	''' <summary>
	''' Reuses the data already in tGraphData without fetching again and redraws at the current
	''' scroll position, so tGraphData(0).tMeasData must hold at least one row.
	''' </summary>
	Public Sub Redraw()

		Dim sMsg As String = ""

		'測定開始日を設定
        StartDate = tGraphData(0).tMeasData(0).MeasDateTime

        '全体グラフの描画
        GraphDraw(HScrollBar1.Value)

	End Sub

	''' <summary>
	''' Order matters: patient, standard settings, main records, PeriodAll check, sub rows, list,
	''' axis combos, scroll range, then graph; each later step reads arrays filled by an earlier
	''' one.
	''' </summary>
	Private Sub frmDspLongTrend_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

		Dim sSQL As String
		Dim RecCount As Int64

		Dim sErrMsg As String

		Dim i, j As Int32

		Try

            'lblGraphValをOFF
            lblGraphVal.Visible = False

            '2007.06.27全部追加
            tlbBtnGraph1.ToolTipText = rm.GetString("L2074")    '「Y軸設定を標準の補正に戻します」を表示させる。
            tlbBtnGraph2.ToolTipText = rm.GetString("L2064") '「表示対象日付選択」を表示させる。
            tlbBtnGraph3.ToolTipText = rm.GetString("L2075") '「生データを表示する」を表示させる。
            tlbBtnGraph4.ToolTipText = rm.GetString("L2033") '「表示データ選択を表示する」を表示させる。
            tlbBtnGraph5.ToolTipText = rm.GetString("L2077") '「画面を閉じる」を表示させる。
            If sLang <> "ja" Then
                tlbBtnGraph18.Enabled = False
                tlbBtnGraph18.Visible = False
            Else
                tlbBtnGraph18.ToolTipText = rm.GetString("L2195") '「保険会社へ送る」を表示させる。
            End If

            ' Authority values below 20 lose the axis-reset button; 20 and above keep it.
            If Authority < 20 Then
                tlbBtnGraph1.Enabled = False
            End If

            ' Only columns 0 and 6 to 10 get localized labels here; the other columns keep
            ' whatever labels they already have.
            With vasMeas2

                .ActiveSheet.Columns(0).Label = rm.GetString("L2088")
                .ActiveSheet.Columns(6).Label = rm.GetString("L2089")
                .ActiveSheet.Columns(7).Label = rm.GetString("L2090")
                .ActiveSheet.Columns(8).Label = rm.GetString("L2091")
                .ActiveSheet.Columns(9).Label = rm.GetString("L2092")
                .ActiveSheet.Columns(10).Label = rm.GetString("L2093")

            End With

            Me.Text = Me.Text & " " & sPatientName & " " & rm.GetString("L2082") '2007.06.27

            ' Buttons 18, 2 and 4 are disabled at this point whatever the language check above
            ' decided.
            tlbBtnGraph18.Enabled = False
            tlbBtnGraph2.Enabled = False
            tlbBtnGraph4.Enabled = False

            'コンボボックスをイベントをセットする
            cmbSpan = New ComboBox() {cmbX1, cmbY1L, cmbY1H, cmbY2L, cmbY2H}
            ' Wired by code instead of Handles, and before the SelectedIndex assignments further
            ' down, so those assignments raise this handler too; bBackToStdFlg is set around them
            ' for that reason.
            For i = 0 To cmbSpan.Length - 1
                AddHandler cmbSpan(i).SelectedIndexChanged, AddressOf cmbSpan_SelectedIndexChanged
            Next i

            '表示対象チェックボックスにイベントをセットする
            chkDspSel = New CheckBox() {chkSYS, chkMAP, chkDIA, chkPulse, chkDP}
            ' All five checkboxes share one handler, which just redraws with the current ticks.
            For i = 0 To chkDspSel.Length - 1
                AddHandler chkDspSel(i).CheckedChanged, AddressOf chkDspSel_CheckedChanged
            Next i

			'SQL文設定
			sSQL = "WHERE ID = " & lPatientID.ToString

			'患者データ取得
			If objDB.Patient.GetData(sSQL, tPatient, RecCount, sErrMsg) = False Then
				'取得失敗
				MsgBox(sErrMsg, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, rm.GetString("C4"))
				' Close does not end this handler, so Exit Sub is what stops the remaining loads
				' from running on a closing form.
				Me.Close()
				Exit Sub
			End If

			'標準グラフ設定情報ファイルを取得
			If objDB.GraphStdVal.GetData(tGraphStdVal, RecCount, sErrMsg) = False Then
				'取得失敗
				MsgBox(sErrMsg, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, rm.GetString("C4"))
				Me.Close()
				Exit Sub
			End If

			'測定メインデータファイル取得
			sSQL = MakeConditionMain(sDataID)

            '----- 2010.09.16 -----
			'取得
			If objDB.MeasMain.GetData(sSQL, tMeasM, RecCount, sErrMsg) = False Then
				'取得失敗
				MsgBox(sErrMsg, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, rm.GetString("C4"))
                Me.Close()
                Exit Sub
			End If

            ' Every record is compared with the first; on the first mismatch, for example
            ' PeriodAll 24 against 48, the flag is set and control jumps past the sub-row load and
            ' drawing. One record skips the loop.
            If RecCount > 1 Then
                For j = 1 To RecCount - 1
                    If tMeasM(0).PeriodAll <> tMeasM(j).PeriodAll Then
                        MsgBox(rm.GetString("M1001"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
                        bDispSelSection = True
                        GoTo DISPSELCHG
                    End If
                Next
            End If
            ' Reached only when every PeriodAll matched, so tmrKill_Tick will not open the section
            ' form.
            bDispSelSection = False
            '----- 2010.09.16 -----

ABPMDATA:
			'ABPMデータファイル取得
			sSQL = MakeConditionForSub(sDataID) & " ORDER BY ID"
			' Keeps exactly one graph set; slot 0 is the only one filled, and every later use of
			' tGraphData reads index 0.
			ReDim Preserve tGraphData(0)
			' ORDER BY ID puts rows in ID order, and the start date below is taken from the first
			' of them.
			If objDB.MeasSub.GetData(sSQL, tGraphData(0).tMeasData, RecCount, sErrMsg) = False Then
				'取得失敗
				MsgBox(sErrMsg, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, rm.GetString("C4"))
				Me.Close()
				Exit Sub
			End If

			'測定開始日を設定
            StartDate = tGraphData(0).tMeasData(0).MeasDateTime

			' The list is built from the first main record's machine value before the axis combos
			' are set.
			Call DispDataList(tMeasM(0).MeasMach)

			'患者標準データ設定
			If IsNothing(tPatient) = False AndAlso _
				tPatient.Length > 0 AndAlso _
				(tPatient(0).TmHiHome <> 0 Or tPatient(0).BpLo <> 0 Or tPatient(0).BpHi <> 0 Or _
				tPatient(0).DpLo <> 0 And tPatient(0).DpHi <> 0 Or tPatient(0).PulLo <> 0 And tPatient(0).PulHi <> 0) Then
                ' In VB And binds tighter than Or, so this is true when any of TmHiHome, BpLo or
                ' BpHi is non-zero, or both Dp limits are, or both Pul limits are; then all seven
                ' fields are copied, zeros included. A patient with only DpLo 60 and DpHi 0 keeps
                ' the standard values.
                tGraphStdVal.TmHiHome = tPatient(0).TmHiHome
                tGraphStdVal.BpLo = tPatient(0).BpLo
                tGraphStdVal.BpHi = tPatient(0).BpHi
                tGraphStdVal.DpLo = tPatient(0).DpLo
                tGraphStdVal.DpHi = tPatient(0).DpHi
                tGraphStdVal.PulLo = tPatient(0).PulLo
                tGraphStdVal.PulHi = tPatient(0).PulHi
            End If

			'ComboBox表示
			' 一度にふぁーしないようにコールへ無理矢理変更
			bBackToStdFlg = True

            '標準グラフ設定値を表示
            cmbX1.SelectedIndex = tGraphStdVal.TmHiHome
            ' TmHiHome is used as an index directly, while the others are stored 1-based, so BpLo
            ' 5 selects index 4; SetSpanToPatient adds the 1 back when saving. A stored 0 gives
            ' -1, which clears the selection.
            cmbY1L.SelectedIndex = tGraphStdVal.BpLo - 1
            cmbY1H.SelectedIndex = tGraphStdVal.BpHi - 1
            cmbY2L.SelectedIndex = tGraphStdVal.DpLo - 1
            cmbY2H.SelectedIndex = tGraphStdVal.DpHi - 1

			' Cleared only after all five combos are set, so the user's later changes save and
			' redraw.
			bBackToStdFlg = False

			'Scroll Barの最大値設定
			Call ScrollMaxValue()

			'全体グラフの描画
			Call GraphDraw(HScrollBar1.Value)

            'コピー用のpicTmp縮小グラフィックを初期化しておく
            picTmp1.SizeMode = PictureBoxSizeMode.StretchImage
            ' picTmp1 holds a stretched copy of the graph for printing, and picTmp2 is shrunk to
            ' nothing; both images are passed to Graph_Print.
            picTmp1.Image = picGraph.Image
            picTmp2.Width = 0
            picTmp2.Height = 0

			' Without this exit, the successful path would fall into the DISPSELCHG label and
			' start tmrKill.
			Exit Sub

DISPSELCHG:

			' Closing is deferred to the timer tick, which runs after Load has returned.
			tmrKill.Enabled = True

		Catch myException As Exception

			MsgBox("frmDspLongTrend:frmDspLongTrend_Load:" & myException.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, rm.GetString("C4"))

		End Try

	End Sub

	''' <summary>
	''' Runs once per arming because the timer is switched off first.
	''' </summary>
	Private Sub tmrKill_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrKill.Tick

		'タイマー動作OFF
		tmrKill.Enabled = False

		'自画面を閉じる
		Me.Close()

        ' Code after Close still runs; the flag is cleared so the section form opens only once. An
        ' existing section form is focused instead of creating a second one.
        If bDispSelSection = True Then

            bDispSelSection = False

            '集計区間エラーが発生したため、区間指定の変更画面を表示する
            If Not fmChgSelSection Is Nothing Then
                fmChgSelSection.Focus()
                Exit Sub
            End If

            '区間指定画面を生成
            fmChgSelSection = New frmChgSelSection()

            '表示パラメータを指定
            fmChgSelSection.MdiParent = fmMain
            fmChgSelSection.SetDataID = sDataID
            fmChgSelSection.SetPatientInfo = sPatientName
            ' Nothing is passed as parent here, unlike toolbar case 4, which passes Me, since this
            ' form has just been closed.
            fmChgSelSection.SetParent = Nothing

            '区間指定画面を表示
            fmChgSelSection.Show()
            fmChgSelSection.WindowState = FormWindowState.Normal

        End If
		
	End Sub

	''' <summary>
	''' Case numbers are positions in tlbMain.Buttons from IndexOf, so reordering the buttons
	''' changes which branch runs.
	''' </summary>
	Private Sub tlbMain_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbMain.ButtonClick

        Dim i As Int32
        Dim bSend As Boolean
        Dim ret As Int32

        Select Case tlbMain.Buttons.IndexOf(e.Button)

            Case 1 'プリント

                picTmp1.Image = picGraph.Image

                ' The print range runs from StartAll to StartAll plus PeriodAll hours; for
                ' example, 9:00 with PeriodAll 24 ends at 9:00 the next day. picTmp1 is refreshed
                ' just before so the current graph is printed.
                ret = objPrint.Graph_Print(tMeasM(0), tMeasM(0).StartAll, DateAdd(DateInterval.Hour, tMeasM(0).PeriodAll, tMeasM(0).StartAll), tPatient(0), picTmp1.Image, picTmp2.Image)

            Case 2 '印刷設定

                ' Any open print-settings form is closed and rebuilt so it always carries the
                ' current patient, data and period values.
                If Not fmSetPrint Is Nothing Then
                    fmSetPrint.Close()
                    fmSetPrint = Nothing
                End If

                '印刷設定画面の生成
                fmSetPrint = New frmSetPrint

                With fmSetPrint

                    'プロパティへの値設定
                    .SetPreview = False
                    .SetPatientID = lPatientID
                    .SetDataID = sDataID
                    .SetRise = _RiseTime
                    .SetBed = _BedTime

                    .StartDate = tMeasM(0).StartAll
                    .PeriodAll = tMeasM(0).PeriodAll
                    ' Partial start and period are passed only when AnalyzeMode is 1; otherwise
                    ' the form keeps its own defaults.
                    If tMeasM(0).AnalyzeMode = 1 Then
                        .StartPart = tMeasM(0).StartPart
                        .PeriodPart = tMeasM(0).PeriodPart
                    End If

                    '親の設定
                    .MdiParent = fmMain

                    '印刷設定画面を表示
                    .Show()
                    .WindowState = FormWindowState.Normal

                End With

            Case 3 '生データを表示

                ' Both are flipped together, so they stay in step as long as nothing else changes
                ' only one of them.
                pnlLower.Visible = Not pnlLower.Visible '下部パネル表示・非表示
                spltData.Visible = Not spltData.Visible 'スプリッター表示・非表示

            Case 4 '表示データ選択

                '表示データ選択画面を生成
                If Not fmChgSelSection Is Nothing Then
                    ' Only one section form exists at a time; this path passes Me as its parent,
                    ' unlike the tmrKill path.
                    fmChgSelSection.Focus()
                    Exit Sub
                End If

                '表示データ選択画面を生成
                fmChgSelSection = New frmChgSelSection

                '表示パラメータを指定
                fmChgSelSection.MdiParent = fmMain
                fmChgSelSection.SetDataID = sDataID
                fmChgSelSection.SetPatientInfo = sPatientName
                fmChgSelSection.SetParent = Me

                '表示データ選択画面を表示
                fmChgSelSection.Show()
                fmChgSelSection.WindowState = FormWindowState.Normal

            Case 5 'クローズ

                Me.Close()

            Case 18 '2007.06.27 保険会社へ送る

                ' bSend becomes True if any main record's MeasMach differs from the literal; only
                ' then is the M1107 confirmation shown, and Cancel aborts the send.
                bSend = False
                For i = 0 To UBound(tMeasM)
                    If tMeasM(i).MeasMach <> "TM-2431" Then
                        bSend = True
                        Exit For
                    End If
                Next i

                If bSend = True Then
                    If MsgBox(rm.GetString("M1107"), MsgBoxStyle.OKCancel + MsgBoxStyle.Exclamation, rm.GetString("C2")) = MsgBoxResult.Cancel Then
                        Exit Sub
                    End If
                End If

                i = 0
                ' Counts hour boundaries between the first and last sub rows of set 0; for
                ' example, 8:00 to 20:00 gives 12, which is below 24 and asks for confirmation.
                If DateDiff(DateInterval.Hour, tGraphData(i).tMeasData(LBound(tGraphData(i).tMeasData)).MeasDateTime, tGraphData(i).tMeasData(UBound(tGraphData(i).tMeasData)).MeasDateTime) < 24 Then
                    If MsgBox(rm.GetString("M1108"), MsgBoxStyle.OKCancel + MsgBoxStyle.Exclamation, rm.GetString("C2")) = MsgBoxResult.Cancel Then
                        Exit Sub
                    End If
                End If
                
                '2007.06.28(for Australia)
                If IsNothing(fmAppInsurance) = True Then

                    ' Created and shown on first use and kept in fmAppInsurance afterwards.
                    fmAppInsurance = New frmAppInsurance
                    With fmAppInsurance
                        .MdiParent = fmMain
                        .SetPatientID = lPatientID
                        .SetDataID = sDataID

                        .Show()
                        .WindowState = FormWindowState.Normal
                    End With

                Else

                    ' On later sends the existing form gets the current IDs and is redrawn and
                    ' focused rather than recreated.
                    With fmAppInsurance
                        .SetPatientID = lPatientID
                        .SetDataID = sDataID
                        .ReDraw()
                        .Focus()
                    End With

                End If

        End Select

	End Sub

    ''' <summary>
    ''' ScrollMaxValue runs before the flag check, so the scroll range follows every combo change,
    ''' including ones made from code.
    ''' </summary>
    Private Sub cmbSpan_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim DpLo, DpHi As Int32

        Try

            Call ScrollMaxValue() 'Scroll Barの最大値設定

            If bBackToStdFlg = True Then Exit Sub

            ' Val reads the combo texts as numbers; for example, lower 120 and upper 80 fail the
            ' check below, and then nothing is saved or redrawn.
            DpLo = Val(cmbY2L.Text)   '2段血圧下限値
            DpHi = Val(cmbY2H.Text)        '2段血圧上限値

            If DpLo >= DpHi Then

                MsgBox(rm.GetString("M1057"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
                Call cmbY2L.Focus()
                Exit Sub

            End If

            ' Each accepted change is written to the patient record first, then the view is sent
            ' back to the start and redrawn.
            Call SetSpanToPatient() '患者標準データ修正

            HScrollBar1.Value = 0

            '全体グラフの描画
            Call GraphDraw(HScrollBar1.Value)

            'コピー用のpicTmp縮小グラフィックを保存する
            picTmp1.Image = picGraph.Image

        Catch myException As Exception

            MsgBox("frmDspLongTrend:chkSelectData_CheckedChanged:" & myException.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, rm.GetString("C4"))

        End Try

    End Sub

    ''' <summary>
    ''' Only redraws at the current scroll position; the ticks are neither saved nor used to reset
    ''' the scroll.
    ''' </summary>
    Private Sub chkDspSel_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Try

            If bBackToStdFlg = True Then Exit Sub

            GraphDraw(HScrollBar1.Value) '全体グラフの描画

            'コピー用のpicTmp縮小グラフィックを保存する
            picTmp1.Image = picGraph.Image

        Catch myException As Exception

            MsgBox("frmDspLongTrend:chkException_CheckedChanged:" & myException.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, rm.GetString("C4"))

        End Try

    End Sub

	''' <summary>
	''' Draws at e.NewValue, the position the scroll moves to, rather than reading
	''' HScrollBar1.Value.
	''' </summary>
	Private Sub HScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll

		If bBackToStdFlg = True Then Exit Sub

		'全体グラフの描画
        GraphDraw(e.NewValue)

        'コピー用のpicTmp縮小グラフィックを保存する
        picTmp1.Image = picGraph.Image

	End Sub

	''' <summary>
	''' Resets the scroll and redraws but does not save; Exclude is written only when
	''' SetSpanToPatient runs.
	''' </summary>
	Private Sub chkException_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkException.CheckedChanged

		If bBackToStdFlg = True Then Exit Sub

		HScrollBar1.Value = 0

		'全体グラフの描画
        GraphDraw(HScrollBar1.Value)

        'コピー用のpicTmp縮小グラフィックを保存する
        picTmp1.Image = picGraph.Image

	End Sub

	''' <summary>
	''' The local tGraphStdVal shadows the form field, so the reloaded standard values reach only
	''' the combos and the patient record, not the form's copy.
	''' </summary>
	Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click

        Dim RecCount As Int64
        Dim sErrMsg As String

        Dim tGraphStdVal As tGraphStdVal

        Try

			'標準グラフ設定情報ファイルを取得
			If objDB.GraphStdVal.GetData(tGraphStdVal, RecCount, sErrMsg) = False Then
				'取得失敗
				MsgBox(sErrMsg, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, rm.GetString("C4"))
				Exit Sub
			End If

			' Stays True through the redraw and SetSpanToPatient, and Finally clears it even after
			' Exit Sub or an exception.
			bBackToStdFlg = True
            '標準グラフ設定値を表示
            cmbX1.SelectedIndex = tGraphStdVal.TmHiHome
            cmbY1L.SelectedIndex = tGraphStdVal.BpLo - 1
            cmbY1H.SelectedIndex = tGraphStdVal.BpHi - 1
            cmbY2L.SelectedIndex = tGraphStdVal.DpLo - 1
            cmbY2H.SelectedIndex = tGraphStdVal.DpHi - 1

			HScrollBar1.Value = 0

            '全体グラフの描画
			Call GraphDraw(HScrollBar1.Value)

            'コピー用のpicTmp縮小グラフィックを保存する
            picTmp1.Image = picGraph.Image

			' Called after the combos show the standard values, so those values are written into
			' the patient record.
			Call SetSpanToPatient()

		Catch myException As Exception

			MsgBox("frmDspGraph:Button2_Click:" & myException.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, rm.GetString("C4"))

		Finally

            bBackToStdFlg = False

		End Try

	End Sub

	'*********************************************
	'	処理概要：設定範囲を患者マスタに設定
	'	戻り値：	True:設定完了
	'				false:設定未完
	'*********************************************
    Private Function SetSpanToPatient() As Boolean

		' Reads the patient fresh, overwrites only the fields whose combo has a selection, and
		' writes the record back; 0 or several matching rows return False. It returns True
		' whenever no exception occurs, even after a failed write that was only reported.
		Dim RecCount As Int64
		Dim sSql As String
		Dim sErrMsg As String

        ' Local array shadowing the form's tPatient, so the form's copy is left as loaded.
        Dim tPatient() As tPatient 'バルク

        Try

			'患者マスタ読込
			sSql = "WHERE ID = " & lPatientID.ToString
			If objDB.Patient.GetData(sSql, tPatient, RecCount, sErrMsg) = False Then
				'取得失敗
				MsgBox(sErrMsg, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, rm.GetString("C4"))
			End If

			'エラーチェック
            If RecCount <> 1 Then Return False

            With tPatient(0)

                '使用しない変数のプロパティには設定しない
                If cmbX1.SelectedIndex <> -1 Then .TmHiHome = cmbX1.SelectedIndex

                If cmbY1L.SelectedIndex <> -1 Then .BpLo = cmbY1L.SelectedIndex + 1
                If cmbY1H.SelectedIndex <> -1 Then .BpHi = cmbY1H.SelectedIndex + 1

                ' The Y1 combos feed both the blood-pressure and the pulse limits, so the pulse
                ' range always matches the first axis range.
                If cmbY1L.SelectedIndex <> -1 Then .PulLo = cmbY1L.SelectedIndex + 1
                If cmbY1H.SelectedIndex <> -1 Then .PulHi = cmbY1H.SelectedIndex + 1

                If cmbY2L.SelectedIndex <> -1 Then .DpLo = cmbY2L.SelectedIndex + 1
                If cmbY2H.SelectedIndex <> -1 Then .DpHi = cmbY2H.SelectedIndex + 1

                '2段血圧を不正として扱うかどうか
                '   使用しない変数のプロパティには設定しない
                .Exclude = Not chkException.Checked

                '患者マスタ書込、上書き
                If objDB.Patient.UpdateRecord2(tPatient(0), lPatientID.ToString, "", sErrMsg) = False Then
                    MsgBox(sErrMsg, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, rm.GetString("C4"))
                End If

            End With

        Catch myException As Exception

            MsgBox("frmDspGraph:SetSpanToPatient:" & myException.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, rm.GetString("C4"))

            Return False

        End Try

        Return True

    End Function

    ''' <summary>
    ''' pBefore is compared with pAfter, the point taken at the last timer tick; any difference
    ''' hides the value label.
    ''' </summary>
    Private Sub picGraph_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picGraph.MouseMove

        pBefore = picGraph.PointToClient(MousePosition)

        'マウスの位置が移動してたらlblGraphValをOFF
        If (pBefore.X <> pAfter.X) Or (pBefore.Y <> pAfter.Y) Then
            If lblGraphVal.Visible = True Then
                lblGraphVal.Visible = False
            End If
        End If

        ' Only the inner 90 percent of the picture counts; for a width of 800 that is X from 40 to
        ' 760. Inside, the lookup timer is armed; outside, the label is hidden.
        If picGraph.Width * 0.05 <= pBefore.X And pBefore.X <= picGraph.Width * 0.95 And _
            picGraph.Height * 0.05 <= pBefore.Y And pBefore.Y <= picGraph.Height * 0.95 Then

            If tmrLookUp.Enabled = False Then tmrLookUp.Enabled = True
        Else
            If lblGraphVal.Visible = True Then lblGraphVal.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Looks up values only if the pointer has not moved since the last MouseMove; each series is
    ''' shown only when GetGraphDrawData flags it in bDispData and its checkbox is ticked.
    ''' </summary>
    Private Sub tmrLookUp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrLookUp.Tick

        Dim bDispData(4) As Boolean
        Dim stGraphDrawData As clsGraphManager.GraphDrawData

        pAfter = picGraph.PointToClient(MousePosition)
        If pAfter.X = pBefore.X And pAfter.Y = pBefore.Y Then
            Call clsGraphManager.GetGraphDrawData(stGraphDrawData, pAfter, picGraph, HScrollBar1.Value, bDispData, tGraphData)

            Dim s As String = ""
            If bDispData(0) = True And chkSYS.Checked Then
                s = s & "SYS:" & stGraphDrawData.iSYS.ToString & " "
            End If
            If bDispData(1) = True And chkMAP.Checked Then
                s = s & "MAP:" & stGraphDrawData.iMAP.ToString & " "
            End If
            If bDispData(2) = True And chkDIA.Checked Then
                s = s & "DIA:" & stGraphDrawData.iDIA.ToString & " "
            End If
            If bDispData(3) = True And chkPulse.Checked Then
                s = s & "PUL:" & stGraphDrawData.iPR.ToString & " "
            End If

            If bDispData(4) = True And chkDP.Checked Then
                s = s & "DP:" & stGraphDrawData.sDP.ToString & " "
            End If

            If s <> "" Then
                lblGraphVal.Visible = True
                lblGraphVal.Text = Trim(s)
                lblGraphVal.Left = pAfter.X
                lblGraphVal.Top = pAfter.Y

            End If
        End If
        ' Always switched off, so each arming gives at most one lookup.
        tmrLookUp.Enabled = False

    End Sub

	''' <summary>
	''' Rebuilds the whole list from tGraphData; iIndex starts at 0 and is passed to every
	''' DispSprRowData call, and the first argument is True for KorO 2 rows and False for KorO 1
	''' rows, with KorO 3 rows getting True in modes 1 and 2 and False in modes 3 and 4. A ModeKorO
	''' outside 1 to 4 adds no rows.
	''' </summary>
	Private Sub DispDataList(ByVal sMach As String)

        Dim i, j As Int32
		Dim iIndex As Int32

        Try

            If IsNothing(tGraphData) = True OrElse tGraphData.Length <= 0 Then

                'データが1件も無い為
                vasMeas2.ActiveSheet.RowCount = 0
                Exit Sub

            End If

            With vasMeas2

                .SuspendLayout()

                .ActiveSheet.RowCount = 0

                For i = 0 To tGraphData.Length - 1

                    If IsNothing(tGraphData(i).tMeasData) = True OrElse tGraphData(i).tMeasData.Length <= 0 Then
                        ' Here the innermost loop is the i loop, so a set with no rows is skipped
                        ' whole.
                        Continue For '無効データは処理しない
                    End If

                    For j = 0 To tGraphData(i).tMeasData.Length - 1

                        Select Case tGraphStdVal.ModeKorO

                            Case 1  '最新優先

                                'timeは一覧から削除

                                If tGraphData(i).tMeasData(j).KorO = 2 Or tGraphData(i).tMeasData(j).KorO = 3 Then

                                    '入力のみまたは入力と計測がある場合
                                    DispSprRowData(True, vasMeas2, _
                                             tGraphData(i).tMeasData, _
                                             j, iIndex, sMach)

                                End If

                            Case 3  '計測優先

                                'timeは一覧から削除

                                If tGraphData(i).tMeasData(j).KorO = 1 Or tGraphData(i).tMeasData(j).KorO = 3 Then
                                    '計測のみまたは入力と計測がある場合

                                    DispSprRowData(False, vasMeas2, _
                                             tGraphData(i).tMeasData, _
                                             j, iIndex, sMach)

                                End If

                            Case 2  '列挙

                                'lavel名を変更
                                If tGraphData(i).tMeasData(j).KorO = 2 Or tGraphData(i).tMeasData(j).KorO = 3 Then
                                    '入力のみまたは入力と計測がある場合
                                    DispSprRowData(True, vasMeas2, _
                                     tGraphData(i).tMeasData, _
                                     j, iIndex, sMach)
                                Else
                                    ' Inside the j loop this skips only the current row; rows
                                    ' whose KorO is not 1, 2 or 3 are left out of the list.
                                    If tGraphData(i).tMeasData(j).KorO <> 1 Then
                                        Continue For '未定義データは処理しない
                                    End If

                                    '未入力で計測のみ
                                    DispSprRowData(False, vasMeas2, _
                                            tGraphData(i).tMeasData, _
                                            j, iIndex, sMach)

                                End If

                            Case 4  '測定と入力

                                If tGraphData(i).tMeasData(j).KorO = 1 Or tGraphData(i).tMeasData(j).KorO = 3 Then

                                    '計測のみまたは入力と計測がある場合
                                    DispSprRowData(False, vasMeas2, _
                                         tGraphData(i).tMeasData, _
                                         j, iIndex, sMach)

                                ElseIf tGraphData(i).tMeasData(j).KorO = 2 Then

                                    '入力のみ
                                    DispSprRowData(True, vasMeas2, _
                                            tGraphData(i).tMeasData, _
                                            j, iIndex, sMach)
                                End If

                        End Select

                    Next j

                Next i

                .ResumeLayout()

            End With

        Catch myException As Exception

            MsgBox("frmDspLongTrend:DispDataList:" & myException.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, rm.GetString("C4"))

        End Try

    End Sub

#Region "デザイナーで生成されたコード"
#End Region 

End Class
