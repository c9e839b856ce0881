' Loads and localizes the patient display form, rebuilds and navigates the group tree, and redraws
' the measurement grid for one measurement. The load handler prepares the grids and preview
' picture, fixes the tab order, applies language settings, disables the parent form's menu, builds
' the tree and shows the first patient row. The field tndTemp holds the last clicked tree node:
' the mouse handlers set it, and RefreshTrvGroup and the expand and collapse handlers reselect it.
' RefreshVasMeas redraws only when both the selected measurement and the grid's current
' measurement are in the caller's list, and filters detail rows by the stored scale mode. Closing
' the form releases its shared reference and re-enables the parent menu.
Option Strict Off
Option Explicit On

Imports ControlDB.clsFolder
Imports ControlDB.clsMeasMain
Imports ControlDB.clsMeasSub
Imports ControlDB.clsGraphStdVal

Partial Public Class frmDspPatient
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

#End Region

#Region "ﾌｫｰﾑ変数"

#End Region

#Region "ツリー情報表示"

    ''' <summary>
    ''' The three write-only properties store caller values in form fields (bActAfterSetTime,
    ''' sSetRise, sSetSleep) and have no getters; with Option Strict Off their values are untyped.
    ''' </summary>
    Public WriteOnly Property SetAct()
        Set(ByVal Value)
            bActAfterSetTime = Value
        End Set
    End Property

    Public WriteOnly Property SetRise()
        Set(ByVal Value)
            sSetRise = Value
        End Set
    End Property

    Public WriteOnly Property SetSleep()
        Set(ByVal Value)
            sSetSleep = Value
        End Set
    End Property
    ''' <summary>
    ''' ツリー根ード展開
    ''' </summary>
    Public Function ExpandTree() As Object
        ' Expands every node at every depth, not only the root.
        trvGroup.ExpandAll()
    End Function
    ''' <summary>
    ''' 測定データ再描画
    ''' </summary>
    ''' <param name="sID">測定者ID</param>
    ''' <param name="sDataID">測定ID</param>
    ''' <remarks>
    ''' sID：測定者ID
    ''' </remarks>
    Public Sub RefreshVasMeas(ByVal sID As String, ByVal sDataID() As String)
        Dim RecordCount As Long             '　レコード件数
        Dim tMeasMain() As tMeasMain        '　測定フォルダ情報設定
        Dim tMeasSub() As tMeasSub          '　測定付加情報設定
        Dim tGraphStdVal As tGraphStdVal    '　グラフスケール基準設定
        Dim sErrMsg As String               '　エラーメッセージ
        Dim i As Integer                    '　件数カウンタ
        Dim iRowIdx As Integer              '　行インデックスカウンタ
        Dim sTempID As String
        Dim vasTempMeas As FarPoint.Win.Spread.FpSpread

        ' The guards run in this order: a measurement is selected, the list is not null, the
        ' selected ID is in the list, the grid has rows, and the grid's row-0 ID is in the list.
        ' Any failed guard leaves the grid as it is.
        Try

            '　未選択の場合、終了
            If lblMeasID.Text.Trim = "" Then
                Exit Sub
            End If

            If sDataID Is Nothing Then
                Exit Sub
            End If

            ' When no entry matches, the loop ends with i one past UBound, and the next test
            ' relies on that. Example: with three IDs and no match, i ends at 3, which is greater
            ' than 2, so the method exits.
            For i = 0 To UBound(sDataID)

                If lblMeasID.Text.Trim = sDataID(i) Then

                    Exit For

                End If

            Next i

            If i > UBound(sDataID) Then
                Exit Sub
            End If

            If vasMeas.ActiveSheet.RowCount = 0 Then
                Exit Sub
            End If

            ' Column 11 of row 0 holds the measurement ID of the rows on display, and this ID, not
            ' the label text, drives both queries below.
            sTempID = vasMeas.ActiveSheet.GetText(0, 11)

            For i = 0 To UBound(sDataID)

                If sTempID = sDataID(i) Then

                    Exit For

                End If
            Next i

            If i > UBound(sDataID) Then
                Exit Sub
            End If

            '　DP値計算設定ルーチンコール－－ｽｹｰﾙ基準設定
            If Not (objDB.GraphStdVal.GetData(tGraphStdVal, RecordCount, sErrMsg)) Then

                ' The scale settings are read first because their ModeKorO value decides below
                ' which detail rows are shown and with which flag.
                MsgBox(sErrMsg, vbCritical + vbOKOnly, rm.GetString("C4"))
                Exit Sub

            End If

            'デフォルトデータ取得
            If RecordCount = 0 Then
                ' RecordCount is reused by each query, so it must be checked right after each
                ' call. Zero scale records ends the method before the grid is cleared.
                Exit Sub
            End If

            '　測定フォルダレコード取得－－ID使用     
            If Not (objDB.MeasMain.GetData("WHERE ID = " & sTempID & " AND PatientID = " & lblPatientID.Text, tMeasMain, RecordCount, sErrMsg)) Then

                MsgBox(sErrMsg, vbCritical + vbOKOnly, rm.GetString("C4"))
                Exit Sub

            End If

            If RecordCount = 0 Then
                ' The third tab page is enabled only when a main record matches both this
                ' measurement ID and the patient ID in lblPatientID.
                tabPatient.TabPages(2).Enabled = False
            Else
                tabPatient.TabPages(2).Enabled = True
            End If

            '　測定付加情報レコード取得－－ID使用
            If Not (objDB.MeasSub.GetData("WHERE MeasureID = " & sTempID & " ORDER BY ID", tMeasSub, RecordCount, sErrMsg)) Then

                MsgBox(sErrMsg, vbCritical + vbOKOnly, rm.GetString("C4"))
                Exit Sub

            End If

            ' Layout is suspended before the grid is cleared and refilled. Each later exit path
            ' resumes it: the empty case, the normal end and the Catch block.
            vasTempMeas = vasMeas

            vasTempMeas.SuspendLayout()

            '　測定一覧クリア
            vasTempMeas.ActiveSheet.RowCount = 0

            ' With no detail records the grid stays empty and the preview trend is not redrawn.
            If RecordCount = 0 Then
                vasTempMeas.ResumeLayout()
                vasTempMeas = Nothing

                Exit Sub

            End If

            '　データ表示ルーチンコール
            iRowIdx = 0
            ' iRowIdx starts at 0 and is passed to DispSprRowData for each shown record. The
            ' preview check after the loop relies on it being above 0 when at least one row was
            ' added.
            For i = 0 To UBound(tMeasSub)

                ' Mode 1 shows KorO 2 or 3 with flag True. Mode 3 shows KorO 1 or 3 with False.
                ' Mode 2 shows 2 and 3 as True and 1 as False. Mode 4 shows 1 and 3 as False and 2
                ' as True. Example: a KorO of 3 is True in mode 2 and False in mode 4. Other KorO
                ' values, and any other mode, add no row.
                Select Case tGraphStdVal.ModeKorO

                    Case 1

                        If Not ((tMeasSub(i).KorO = 2) Or (tMeasSub(i).KorO = 3)) Then

                            Continue For

                        End If

                        ' Every row takes its machine value from the first main record,
                        ' tMeasMain(0).
                        DispSprRowData(True, vasMeas, tMeasSub, i, iRowIdx, tMeasMain(0).MeasMach)

                    Case 3

                        If Not ((tMeasSub(i).KorO = 1) Or (tMeasSub(i).KorO = 3)) Then

                            Continue For

                        End If

                        DispSprRowData(False, vasMeas, tMeasSub, i, iRowIdx, tMeasMain(0).MeasMach)

                    Case 2

                        If (tMeasSub(i).KorO = 2) Or (tMeasSub(i).KorO = 3) Then

                            DispSprRowData(True, vasMeas, tMeasSub, i, iRowIdx, tMeasMain(0).MeasMach)

                        ElseIf (tMeasSub(i).KorO = 1) Then

                            DispSprRowData(False, vasMeas, tMeasSub, i, iRowIdx, tMeasMain(0).MeasMach)

                        End If

                    Case 4

                        If (tMeasSub(i).KorO = 1) Or (tMeasSub(i).KorO = 3) Then

                            DispSprRowData(False, vasMeas, tMeasSub, i, iRowIdx, tMeasMain(0).MeasMach)

                        ElseIf tMeasSub(i).KorO = 2 Then

                            DispSprRowData(True, vasMeas, tMeasSub, i, iRowIdx, tMeasMain(0).MeasMach)

                        End If

                End Select

            Next i

            vasTempMeas.ResumeLayout()
            vasTempMeas = Nothing

            '　Previewトレンドグラフ表示ルーチンコール
            If iRowIdx > 0 Then

                ' The preview trend is redrawn only after at least one row was written.
                Call DispPreviewTrend()

            End If

        Catch excp As Exception
            ' vasTempMeas is set only after the queries, so layout is resumed only when it was
            ' suspended. The message is prefixed with the form and method name.
            If Not vasTempMeas Is Nothing Then
                vasTempMeas.ResumeLayout()
                vasTempMeas = Nothing
            End If
            MsgBox("frmDspPatient:RefreshVasMeas:" & excp.Message, MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation, rm.GetString("C4"))

        End Try

    End Sub
    ''' <summary>
    ''' ツリー再表示
    ''' </summary>
    ''' <param name="sFolderID">フォルダＩＤ</param>
    ''' <param name="bExpand">展開するか・否か</param>
    ''' <remarks></remarks>
    Public Sub RefreshTrvGroup(ByVal sFolderID As String, Optional ByVal bExpand As Boolean = True)

        '　グループツリービュー表示
        Call SetTrvGroupFolder(trvGroup, imgLstTree)

        ' Folder nodes are built before member nodes, and both use the same image list.
        Call SetTrvGroupMembar(trvGroup, imgLstTree)

        '　ノードを展開
        If bExpand Then
            trvGroup.ExpandAll()
        End If

        If Not sFolderID = "" Then

            ' A non-empty folder ID reloads that folder's patient information, with False as the
            ' second argument.
            Call DspInfoPatientAll(sFolderID, False)

        End If

        '　表示フォーカス設定
        If Not tndTemp Is Nothing Then

            ' After the rebuild, SearchNode2 looks from the root for the node that matches the
            ' previously selected one. When found, both the selection and tndTemp move to the new
            ' node. When not found, tndTemp keeps the old node, which the expand and collapse
            ' handlers skip once it no longer belongs to a tree.
            Dim newTn As TreeNode = Nothing

            If SearchNode2(trvGroup.Nodes(0), tndTemp, newTn) Then

                trvGroup.SelectedNode = newTn
                tndTemp = newTn

            End If

        Else

            ' With no remembered node, the first root node is selected, so the tree must have at
            ' least one root.
            trvGroup.SelectedNode = trvGroup.Nodes(0)
            tndTemp = trvGroup.Nodes(0)

        End If

    End Sub

#End Region

#Region "フォームイベント"
    ''' <summary>
    ''' フォント設定
    ''' </summary>
    Private Function SetFontToControl(ByVal cntrolObj As Control, ByVal f As System.Drawing.Font) As Boolean
        ' Walks all descendants depth-first and sets the font on each child but not on cntrolObj
        ' itself. The result is always False, and the caller here ignores it.
        Dim cctrlChld As Control

        ' 子コントロールについて、再帰処理を実行
        For Each cctrlChld In cntrolObj.Controls
            cctrlChld.Font = f
            SetFontToControl(cctrlChld, f)
        Next

        SetFontToControl = False
    End Function
    ''' <summary>
    ''' 多言語設定
    ''' </summary>
    Private Function SetLangByCulture() As Boolean
        Dim Col As FarPoint.Win.Spread.Column
        Dim fontJpn As Font
        Dim fontEng As Font
        Try
            ' "ja" gets the first font at 9 points. "en", "fr", "es", "ru" and "zh" share the
            ' second font at 8 points. Any other code leaves fonts unchanged. The form's font is
            ' set through the shared fmDspPatient reference, then each descendant control is set
            ' by recursion.
            fontJpn = New Font("MS UI Gothic", 9)
            fontEng = New Font("Microsoft Sans Serif", 8)
            Select Case sLang
                Case "ja"
                    fmDspPatient.Font = fontJpn
                    SetFontToControl(Me, fontJpn)
                Case "en"
                    fmDspPatient.Font = fontEng
                    SetFontToControl(Me, fontEng)
                Case "fr"
                    fmDspPatient.Font = fontEng
                    SetFontToControl(Me, fontEng)
                Case "es"
                    fmDspPatient.Font = fontEng
                    SetFontToControl(Me, fontEng)
                Case "ru"
                    fmDspPatient.Font = fontEng
                    SetFontToControl(Me, fontEng)
                Case "zh"
                    fmDspPatient.Font = fontEng
                    SetFontToControl(Me, fontEng)
                Case Else

            End Select

            dtpBirth.Format = DateTimePickerFormat.Custom
            ' The birth date picker's custom format comes from ChgDateFormatNo, which takes both
            ' the language and the area setting.
            dtpBirth.CustomFormat = ChgDateFormatNo(sLang, sArea)

            ' Labels are assigned by column position, so they must follow each grid's column
            ' layout. Some labels are fixed text and are not looked up in the resource manager.
            With vasPatient

                Col = .ActiveSheet.Columns(0)
                Col.Label = rm.GetString("L2094")
                Col = .ActiveSheet.Columns(1)
                Col.Label = rm.GetString("L2095")
                Col = .ActiveSheet.Columns(2)
                Col.Label = rm.GetString("L2096")
                Col = .ActiveSheet.Columns(3)
                Col.Label = rm.GetString("L2097")

            End With

            With vasHistory

                Col = .ActiveSheet.Columns(0)
                Col.Label = rm.GetString("L2098")
                Col = .ActiveSheet.Columns(1)
                Col.Label = rm.GetString("L2183")
                Col = .ActiveSheet.Columns(2)
                Col.Label = rm.GetString("L2185")
                Col = .ActiveSheet.Columns(3)
                Col.Label = rm.GetString("L2186")
                Col = .ActiveSheet.Columns(4)
                Col.Label = rm.GetString("L2099")
                Col = .ActiveSheet.Columns(5)
                Col.Label = "CSV"

            End With

            With vasMeas

                Col = .ActiveSheet.Columns(0)
                Col.Label = rm.GetString("L2088")
                Col = .ActiveSheet.Columns(1)
                Col.Label = "SYS"
                Col = .ActiveSheet.Columns(2)
                Col.Label = "DIA"
                Col = .ActiveSheet.Columns(3)
                Col.Label = "MAP"
                Col = .ActiveSheet.Columns(4)
                Col.Label = "Pulse"
                Col = .ActiveSheet.Columns(5)
                Col.Label = "DP"
                Col = .ActiveSheet.Columns(6)
                Col.Label = rm.GetString("L2089")
                Col = .ActiveSheet.Columns(7)
                Col.Label = rm.GetString("L2090")
                Col = .ActiveSheet.Columns(8)
                Col.Label = rm.GetString("L2091")
                Col = .ActiveSheet.Columns(9)
                Col.Label = rm.GetString("L2092")
                Col = .ActiveSheet.Columns(10)
                Col.Label = rm.GetString("L2093")

            End With

            scmGroupAdd.Text = rm.GetString("L2166")
            scmGroupDel.Text = rm.GetString("L2167")
            scmGroupRen.Text = rm.GetString("L2168")

            ' Each combo is cleared before it is refilled, so repeated calls don't duplicate
            ' items. Each list starts with the same resource text (L2170), followed by fixed
            ' values.
            With cmbFirstPrs.Items

                .Clear()
                .Add(rm.GetString("L2170"))
                .Add("240")
                .Add("210")
                .Add("180")
                .Add("150")
                .Add("AUTO")

            End With
            With cmbMeasMach.Items

                .Clear()
                .Add(rm.GetString("L2170"))
                ' The second machine entry depends on the language: "ja" gets one model string and
                ' every other language gets another.
                Select Case sLang

                    Case "ja"
                        .Add("TM-2431")
                    Case Else
                        .Add("TM-2430")
                End Select
                .Add("UA-767PC")
                .Add("UB-511USB")

            End With

            With cmbCuf.Items

                .Clear()
                .Add(rm.GetString("L2170"))
                .Add(rm.GetString("L2171"))
                .Add(rm.GetString("L2172"))
                .Add(rm.GetString("L2173"))
                .Add(rm.GetString("L2174"))

            End With
        Catch excp As Exception
            ' Any exception is reported and the method returns False. Reaching the end returns
            ' True.
            MsgBox("frmDspPatient:SetLangByCulture:" & excp.Message, MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation, rm.GetString("C4"))
            SetLangByCulture = False
            Exit Function
        End Try

        Return True

    End Function
    ''' <summary>
    ''' ロードイベント
    ''' </summary>
    ''' <param name="sender">呼び出し元</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Private Sub frmDspPatient_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim sWhere As String
        Dim sErrMsg As String
        Dim tFolder() As tFolder
        Dim RecordCount As Long
        Dim tabPatient As TabControl
        Dim pctrBox As PictureBox
        Dim spdVas As FarPoint.Win.Spread.FpSpread
        Dim strID As String

        ' The wait cursor is reset on the folder-query failure path and at the normal end.
        Cursor = Cursors.WaitCursor

        bTreeAction = False

        '　親フォームメニュー非活性
        Call modMain.ChgFmMainMenuAndButton(modMain.fmMain, False)

        'Preikiew表示初期化
        spdVas = vasPatient

        ' Each of the three grids gets 18-pixel rows, fills its container and has its range
        ' cleared. Only the patient grid stays visible. The history grid, the measurement grid and
        ' the preview start hidden.
        With spdVas
            For i = 0 To (.ActiveSheet.RowCount - 1)
                .ActiveSheet.SetRowHeight(i, 18)
            Next i
            .Dock = DockStyle.Fill
            .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
            .Visible = True
        End With

        spdVas = vasHistory

        With spdVas
            For i = 0 To (.ActiveSheet.RowCount - 1)
                .ActiveSheet.SetRowHeight(i, 18)
            Next i
            .Dock = DockStyle.Fill
            .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
            .Visible = False
        End With

        spdVas = vasMeas

        With spdVas
            For i = 0 To (.ActiveSheet.RowCount - 1)
                .ActiveSheet.SetRowHeight(i, 18)
            Next i
            .Dock = DockStyle.Fill
            .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
            .Visible = False
        End With

        pctrBox = picPreview
        With pctrBox
            .Dock = DockStyle.Fill
            .Visible = False
        End With

        ' This is the same button state that toolbar button 1 sets, matching the grid view as the
        ' default for measurements.
        tlbBtnGsel1.Enabled = False
        tlbBtnGsel2.Enabled = True

        ' The local tabPatient shadows the form member of the same name but points to the same
        ' control.
        tabPatient = Me.tabPatient

        '　タブページを再表示の為に一度削除し改めて追加する（2007/05/02）
        With tabPatient
            ' Removing and re-adding the pages puts them in the order Patient1, Patient2, Meas. If
            ' these are the only pages, TabPages(2) in RefreshVasMeas is the measurement page.
            .Controls.Remove(Me.tabPagePatient1)
            .Controls.Remove(Me.tabPagePatient2)
            .Controls.Remove(Me.tabPageMeas)
            .Controls.Add(Me.tabPagePatient1)
            .Controls.Add(Me.tabPagePatient2)
            .Controls.Add(Me.tabPageMeas)
        End With

        '　多言語設定ルーチンコール
        Call SetLangByCulture()

        ' Tooltips are set after SetLangByCulture, using resource strings in the current culture.
        tlbBtnTree1.ToolTipText = rm.GetString("L2012")
        tlbBtnTree2.ToolTipText = rm.GetString("L2011")
        tlbBtnTree3.ToolTipText = rm.GetString("L2013")
        tlbBtnTree5.ToolTipText = rm.GetString("L2036")
        tlbBtnPerson1.ToolTipText = rm.GetString("L2030")
        tlbBtnPerson2.ToolTipText = rm.GetString("L2028")
        tlbBtnGraph1.ToolTipText = rm.GetString("L2033")
        tlbBtnGraph3.ToolTipText = rm.GetString("L2027")
        tlbBtnGraph4.ToolTipText = rm.GetString("L2022")
        tlbBtnGraph5.ToolTipText = rm.GetString("L2083")
        tlbBtnGraph6.ToolTipText = rm.GetString("L2023")
        tlbBtnGraph7.ToolTipText = rm.GetString("L2014")
        tlbBtnGraph8.ToolTipText = rm.GetString("L2002")
        tlbBtnGraph9.ToolTipText = rm.GetString("L2184")
        tlbBtnGraph11.ToolTipText = rm.GetString("L2042")
        tlbBtnGraph12.ToolTipText = rm.GetString("L2037")
        tlbBtnGraph14.ToolTipText = rm.GetString("L2046")
        tlbBtnGraph16.ToolTipText = rm.GetString("L2025")
        tlbBtnGraph17.ToolTipText = rm.GetString("L2064")
        tlbBtnGsel1.ToolTipText = rm.GetString("L2015")
        tlbBtnGsel2.ToolTipText = rm.GetString("L2032")

        'ボタン表示設定ルーチンコール
        pnlBtns.Dock = DockStyle.Top
        ' Both toolbars fill the top-docked button panel. Only the person toolbar starts visible.
        tlbPerson.Dock = DockStyle.Fill
        tlbGraph.Dock = DockStyle.Fill
        tlbPerson.Visible = True
        tlbGraph.Visible = False

        'ユーザー権限に従いボタン表示設定
        If Authority < 20 Then

            ' Authority below 20 disables tree editing, the person and patient toolbars, and the
            ' tree's context menu. trvGroup_MouseUp checks the same threshold before showing the
            ' folder menu.
            tlbBtnTree1.Enabled = False
            tlbBtnTree2.Enabled = False
            tlbBtnTree3.Enabled = False

            tlbPerson.Enabled = False
            tlbPatient.Enabled = False

            trvGroup.ContextMenu = Nothing

        End If

        '　測定者ID・測定機器設定ルーチンコール
        Call SetCmbDataMeasMode(cmbMeasMode, cmbID)

        'グループツリービュー表示
        Call SetTrvGroupFolder(trvGroup, imgLstTree)

        Call SetTrvGroupMembar(trvGroup, imgLstTree)

        ' The first root node is selected and remembered in tndTemp, so the expand handlers have a
        ' node to reselect.
        trvGroup.SelectedNode = trvGroup.Nodes(0)
        tndTemp = trvGroup.Nodes(0)

        ' 表示対象フォルダ初期値設定

        sWhere = "WHERE ParentID = 0"

        ' フォルダレコード取得
        If Not (objDB.Folder.GetData(sWhere, tFolder, sErrMsg)) Then

            ' The root folder query uses ParentID = 0. On failure the cursor is reset before the
            ' early exit. On success lblFolder takes the ID of the first returned folder.
            MsgBox(sErrMsg, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, rm.GetString("C4"))
            Cursor = Cursors.Default
            Exit Sub

        End If

        With Me.lblFolder
            .Text = CStr(tFolder(0).ID)
            ' The patient ID comes from row 0, column 1 of the patient grid. An empty grid or an
            ' empty cell skips DspInfoPatientCommon.
            If vasPatient.ActiveSheet.RowCount > 0 Then
                strID = vasPatient.ActiveSheet.GetText(0, 1)
            Else
                strID = ""
            End If
        End With


        If strID = "" Then
        Else
            Call DspInfoPatientCommon(strID)

        End If

        Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' フォームクローズイベント
    ''' </summary>
    ''' <param name="sender">呼び出し元</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Private Sub frmDspPatient_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

        '　子フォーム参照破棄
        fmDspPatient = Nothing

        '　親フォームメニュー活性
        Call modMain.ChgFmMainMenuAndButton(modMain.fmMain, True)

        ' The shared form reference is cleared and the parent menu re-enabled first. QuickCommad
        ' runs only if fmMain still reports this form as a child window.
        If fmMain.HasChildWindow((Me)) Then

            fmMain.QuickCommad()

        End If

    End Sub

#End Region

#Region "測定表示メニュー"

    Private Sub tlbMeasData_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbMeasData.ButtonClick

        ' The view toolbar does nothing while the patient grid is showing.
        If vasPatient.Visible = True Then

            Exit Sub

        End If

        ' Button index 1 shows the grid and index 2 shows the preview. Each disables its own
        ' select button and enables the other. Any other index changes nothing.
        Select Case tlbMeasData.Buttons.IndexOf(e.Button)

            Case 1

                picPreview.Visible = False              'Preview非表示
                vasMeas.Visible = True                  'Spread表示
                tlbBtnGsel1.Enabled = False
                tlbBtnGsel2.Enabled = True

            Case 2

                vasMeas.Visible = False                 'Spread非表示
                picPreview.Visible = True               'Preview表示
                tlbBtnGsel2.Enabled = False
                tlbBtnGsel1.Enabled = True

        End Select

    End Sub
#End Region

#Region "測定者選択処理"

    Private Sub trvGroup_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trvGroup.MouseDown

        ' Clicking an empty area sets tndTemp to Nothing and clears the selection. sFolderLabel
        ' keeps the last non-empty node's text.
        tndTemp = trvGroup.GetNodeAt(e.X, e.Y)
        trvGroup.SelectedNode = tndTemp

        If Not (tndTemp Is Nothing) Then
            sFolderLabel = tndTemp.Text
        End If

    End Sub
    ''' <summary>
    ''' グループ選択
    ''' </summary>
    Private Sub trvGroup_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles trvGroup.DragOver

        ' The local tndTemp shadows the form field, so hovering during a drag never changes the
        ' remembered node.
        Dim tndTemp As TreeNode
        Dim sTempTag As String
        Dim sWork() As String
        Dim Mousecontrol As TreeView

        Try
            '　ドラッグデータ含まない場合、終了
            If e.Effect = DragDropEffects.None Then
                Exit Sub
            End If

            ' Drag coordinates are in screen space and are converted to tree client coordinates
            ' before the hit test.
            Mousecontrol = CType(sender, TreeView)

            '　対象ノード取得
            tndTemp = Mousecontrol.GetNodeAt(Mousecontrol.PointToClient(New Point(e.X, e.Y)))

            If tndTemp Is Nothing Then
                Exit Sub
            End If

            sTempTag = CStr(tndTemp.Tag)

            '　ラベル文字列　区切り文字で分割
            sWork = Split(sTempTag, ":")

            If sWork Is Nothing Then
                Exit Sub
            End If

            ' The tag is split at colons and its first part selects the case. For example, a tag
            ' of "Folder:5" gives "Folder". Only folder nodes turn red, and the previous red node
            ' in tndSav goes back to black, so at most one node is highlighted.
            Select Case sWork(0)

                Case "Folder"

                    If Not (tndSav Is Nothing) Then

                        tndSav.ForeColor = Color.Black

                    End If

                    tndTemp.ForeColor = Color.Red
                    tndSav = tndTemp

                Case Else

                    If Not (tndSav Is Nothing) Then

                        tndSav.ForeColor = Color.Black

                    End If

            End Select

        Catch excp As Exception
            MsgBox("frmDspPatient:trvGroup_DragOver:" & excp.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal, rm.GetString("C4"))

        End Try

    End Sub

    Private Sub trvGroup_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trvGroup.MouseUp

        Dim tndNode As TreeNode
        Dim sTempTag As String
        Dim sWork() As String
        Dim tvwGroup As TreeView

        ' Mouse coordinates here are already client-relative, so no conversion is needed.
        tvwGroup = CType(sender, TreeView)

        '　対象ノード取得
        tndNode = tvwGroup.GetNodeAt(e.X, e.Y)

        If tndNode Is Nothing Then
            Exit Sub
        End If

        sTempTag = CStr(tndNode.Tag)

        '　ラベル文字列　区切り文字で分割
        sWork = Split(sTempTag, ":")

        If sWork Is Nothing Then
            Exit Sub
        End If


        '　マウスボタンにより分岐
        Select Case e.Button

            ' A right click on a folder, for users with authority 20 or above, enables the three
            ' menu items and shows the context menu at the click point. A right click on a person
            ' node only disables the items and shows no menu.
            Case System.Windows.Forms.MouseButtons.Right

                Select Case sWork(0)

                    Case "Folder"

                        If Authority < 20 Then
                            Exit Sub
                        End If

                        scmGroupAdd.Enabled = True
                        scmGroupDel.Enabled = True
                        scmGroupRen.Enabled = True
                        cntMnuTree.Show(tvwGroup, New System.Drawing.Point(e.X, e.Y))

                        '　測定者選択の場合、フォルダ追加不可メニュー使用不可
                    Case "PersonN", "PersonM", "PersonF"

                        scmGroupAdd.Enabled = False
                        scmGroupDel.Enabled = False
                        scmGroupRen.Enabled = False

                End Select

            Case System.Windows.Forms.MouseButtons.Left

                ' A left click selects the node and stores it as tndTemp for the expand and
                ' collapse handlers.
                trvGroup.SelectedNode = tndNode
                tndTemp = tndNode

        End Select

    End Sub

    Private Sub trvGroup_AfterCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvGroup.AfterCollapse

        ' These handlers act on tndTemp, the last clicked node, not on e.Node. Reselecting it
        ' keeps expand and collapse from moving the selection. A node left from before the tree
        ' was rebuilt is not reselected (Windows ignores it; Mono would select it).
        If tndTemp Is Nothing OrElse tndTemp.TreeView Is Nothing Then
            Exit Sub
        End If

        trvGroup.SelectedNode = tndTemp

        ' Only nodes whose tag contains "Folder" anywhere change icon. Image 0 is the collapsed
        ' icon and image 1 the expanded icon.
        If InStr(CStr(tndTemp.Tag), "Folder") = 0 Then
            Exit Sub
        End If

        '  アイコン変更
        tndTemp.ImageIndex = 0
        tndTemp.SelectedImageIndex = 0

    End Sub

    Private Sub trvGroup_AfterExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvGroup.AfterExpand

        If tndTemp Is Nothing OrElse tndTemp.TreeView Is Nothing Then
            Exit Sub
        End If

        ' This mirrors the collapse handler and sets the expanded icon, index 1, for folder nodes
        ' only.
        trvGroup.SelectedNode = tndTemp

        If InStr(CStr(tndTemp.Tag), "Folder") = 0 Then
            Exit Sub
        End If

        '  アイコン変更
        tndTemp.ImageIndex = 1
        tndTemp.SelectedImageIndex = 1

    End Sub

#End Region

End Class
