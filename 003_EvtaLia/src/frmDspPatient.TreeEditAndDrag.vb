' Drives the patient display form's folder tree and its graph toolbar, using node tags of the form
' "Kind:ID" to carry each node's type (Folder, PersonN, PersonM, PersonF) and its database ID.
' Finishing a folder label edit either updates the existing folder row or inserts a new one and
' writes the new ID back into the tag. Selecting a node switches the panes between a folder's
' patient list and one patient's measurement history. Dragging re-parents a node through
' ChgFolderInfo. The toolbar handler validates the checked history rows with CheckVasHistory and,
' for most buttons, settles rise and sleep times with CheckRiseAndSleep before opening a child
' form with the selected data IDs.
Option Strict Off
Option Explicit On
Imports ControlDB
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmDspPatient
	Inherits System.Windows.Forms.Form

	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	' プロシージャ名    :trvGroup_AfterLabelEdit
	' 処理定義          :ラベルの編集
	' パラメータ        :ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs
	' 関数値            :なし
	' 備考              :
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub trvGroup_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles trvGroup.AfterLabelEdit
        Dim TagNameArray() As String
        Dim TagNodeArray() As String
        Dim lID As Long
        Dim sErrMsg As String
        Dim lOldID As Long
        Dim nBasedDB As Boolean = True '親IDの状態を保持(True:DBより読込)
        ' Starts at -1 so that a folder row missing from the database is never mistaken for a
        ' top-level folder, whose parent ID is 0.
        Dim lParentID As Long = -1

        ' Every return path of this handler clears bTreeAction, including the normal end.
        If e.Node Is Nothing Then
            e.CancelEdit = True
            bTreeAction = False
            Exit Sub
        End If
        ' The tag splits into kind at index 0 and ID at index 1, so for example "Folder:12" gives
        ' "Folder" and "12"; only folder labels may be edited.
        TagNameArray = Split(e.Node.Tag, ":")
        If TagNameArray(0) <> "Folder" Then
            e.CancelEdit = True
            bTreeAction = False
            Exit Sub
        End If

        ' A Nothing label means the edit ended without new text. An empty node text prompts the
        ' user, and when nTreeAction is 1 the node is dropped instead of being kept.
        If e.Label Is Nothing Then
            e.CancelEdit = True
            If e.Node.Text = "" Then
                MsgBox(rm.GetString("M1020"), MsgBoxStyle.Information, rm.GetString("C2"))
            End If
            If nTreeAction = 1 Then
                e.Node.Remove()
            End If
            bTreeAction = False
            Exit Sub
        End If

        ' Only the parent ID is read here. If several rows matched, the loop would keep the last
        ' one's ParentID.
        If Not objDB.Folder.CreateRecordSet("WHERE ID = " & TagNameArray(1), sErrMsg) Then
            e.CancelEdit = True
            MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
            bTreeAction = False
            Exit Sub
        End If

        While objDB.Folder.Read("")
            lParentID = objDB.Folder.ParentID
        End While
        objDB.Folder.CloseReader("")

        ' TrimEnd turns a label of nothing but trailing spaces into "", so a blank name is
        ' rejected the same way as an empty one.
        If e.Label.ToLower.TrimEnd = "" Then
            MsgBox(rm.GetString("M1020"), MsgBoxStyle.Information, rm.GetString("C2"))
            e.CancelEdit = True
            bTreeAction = False
            Exit Sub
        End If
        ' More than 50 characters cancels the edit and puts the node back into edit mode.
        If e.Label.ToCharArray.Length > 50 Then
            e.CancelEdit = True
            MsgBox(rm.GetString("M1018"), MsgBoxStyle.Information, rm.GetString("C2"))
            e.Node.BeginEdit()
            bTreeAction = False
            Exit Sub
        End If
        ' Commits the label and turns label editing off before the database write, so the tree
        ' cannot re-enter editing while the record is saved.
        e.Node.EndEdit(False)
        trvGroup.LabelEdit = False

        ' Parent ID 0 marks a top-level folder, and the array is rebuilt so that index 1 holds "0"
        ' for UpdateRecord. Otherwise the parent ID comes from the parent node's tag: a node under
        ' "Folder:3" uses "3".
        If lParentID = 0 Then
            ReDim TagNameArray(2)
            TagNameArray(1) = CStr(lParentID)
        Else
            TagNameArray = Split(e.Node.Parent.Tag, ":")
            lParentID = CLng(TagNameArray(1))
        End If

        '既存のフォルダ名なら
        If bRenFolder = True Then
            ' Renaming keeps the node's own ID from its tag and passes it together with the parent
            ' ID and the new name to UpdateRecord.
            TagNodeArray = Split(e.Node.Tag, ":")
            lOldID = CLng(TagNodeArray(1))
            'フォルダの更新
            If Not objDB.Folder.UpdateRecord(TagNodeArray(1), TagNameArray(1), e.Label, sErrMsg, "") Then
                MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
                bTreeAction = False
                Exit Sub
            End If
            ' tndTemp keeps the edited node, so the form can find it after this handler returns.
            trvGroup.SelectedNode = e.Node
            tndTemp = e.Node
        Else
            'フォルダの新規追加
            TagNameArray = Split(e.Node.Parent.Tag, ":")
            lParentID = CLng(TagNameArray(1))
            'フォルダの作成
            If Not objDB.Folder.InsertRecord(lParentID, e.Label, 0, sErrMsg) Then
                MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
                bTreeAction = False
                Exit Sub
            End If

            ' Single quotes are doubled for the SQL literal. If several folders share this name,
            ' the highest ID, that of the newest row, is kept.
            If Not objDB.Folder.CreateRecordSet("WHERE Name = '" & Replace(e.Label, "'", "''") & "' ORDER BY ID", sErrMsg) Then
                MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
                bTreeAction = False
                Exit Sub
            End If
            ' The rows come back in ascending ID order, so the loop leaves lID at the last and
            ' largest ID; with no rows lID stays 0.
            Do While objDB.Folder.Read("")
                lID = CLng(objDB.Folder.ID)
            Loop
            objDB.Folder.CloseReader("")

            ' Writing the database ID into the tag lets later selection, rename and drag handlers
            ' locate the new folder's row.
            e.Node.Tag = "Folder:" & Format(lID)
            trvGroup.SelectedNode = e.Node
            tndTemp = e.Node
        End If
        bTreeAction = False
    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' プロシージャ名    :trvGroup_AfterSelect
    ' 処理定義          :ツリービューのノードの選択状態が変更された後に発生します
    ' パラメータ        :ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs
    ' 関数値            :なし
    ' 備考              :
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub trvGroup_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvGroup.AfterSelect
        Dim lCnt As Integer
        Dim sID As String
        Dim sErrMsg As String
        Dim tData() As clsPatient.tPatient
        Dim TagNameArray() As String
        Dim lID As Long
        Dim sTemp As String
        Dim CntSlct As Integer
        Dim sPatientID As String
        Dim tUse As TypSelectSet

        'タグを持たないならExit
        If trvGroup.SelectedNode.Tag = "" Then : Exit Sub : End If
        If trvGroup.LabelEdit = True Then
            trvGroup.LabelEdit = False
        End If

        TagNameArray = Split(trvGroup.SelectedNode.Tag, ":")

        With trvGroup.SelectedNode
            ' Patient kinds PersonN, PersonM and PersonF get image indexes 2, 3 and 4. Folders use
            ' 0 when empty and 1 when they have children.
            Select Case TagNameArray(0)
                Case "PersonN"
                    .ImageIndex = 2
                    .SelectedImageIndex = 2
                Case "PersonM"
                    .ImageIndex = 3
                    .SelectedImageIndex = 3
                Case "PersonF"
                    .ImageIndex = 4
                    .SelectedImageIndex = 4
                Case "Folder"
                    ' For a folder, lblFolder shows the folder ID, the patient list and person
                    ' toolbar replace the history grid and graph toolbar, and both grids are
                    ' emptied before any refill.
                    lblFolder.Text = TagNameArray(1)
                    lblPatientID.Text = ""
                    lblMeasID.Text = ""
                    tlbGraph.Visible = False
                    vasHistory.Visible = False
                    tlbPerson.Visible = True
                    vasMeas.ActiveSheet.RowCount = 0
                    vasPatient.Visible = True
                    vasPatient.ActiveSheet.RowCount = 0

                    ' GetNodeCount(True) counts every descendant, so a folder holding only empty
                    ' subfolders still counts as non-empty.
                    If trvGroup.SelectedNode.GetNodeCount(True) = 0 Then
                        .ImageIndex = 0
                        .SelectedImageIndex = 0
                        ClearPatientInfo()
                    Else
                        .ImageIndex = 1
                        .SelectedImageIndex = 1
                        ' Clearing the active row before DspInfoPatientAll refills the list keeps
                        ' a stale row from staying active.
                        vasPatient.ActiveSheet.ActiveRowIndex = -1
                        '患者の一覧を表示
                        DspInfoPatientAll(TagNameArray(1), False)

                        Call ClearPatientInfo()

                        '患者の基本情報を表示
                        If vasPatient.ActiveSheet.RowCount > 0 Then
                            ' Column 1 of the top row holds the patient ID. With no rows
                            ' sPatientID stays Nothing, which compares equal to "" below, so no
                            ' patient details are loaded.
                            sPatientID = vasPatient.ActiveSheet.GetText(0, 1) '一番上にあるPatientＩＤを取得
                        End If

                        If sPatientID <> "" Then : Call DspInfoPatientCommon(sPatientID) : End If

                    End If
            End Select

            ' Any non-folder tag is a patient: the history grid and graph toolbar replace the
            ' patient list, and the patient row is loaded by the ID in the tag.
            If TagNameArray(0) <> "Folder" Then
                tlbPerson.Visible = False
                vasPatient.Visible = False
                tlbGraph.Visible = True
                vasHistory.Visible = True
                vasHistory.ActiveSheet.ActiveRowIndex = -1

                ' The form-level tDataP is erased before GetData refills it, so the previous
                ' patient's data is not left in it.
                Erase tDataP

                If Not objDB.Patient.GetData("WHERE ID = " & TagNameArray(1), tDataP, lCnt, sErrMsg) Then
                    MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
                    Exit Sub
                End If
                Call ClearPatientInfo()
                Call DspInfoPatient(tDataP)

                '測定日リストの表示
                Call DspPatientMeas(TagNameArray(1), False)

                ' 選択されている測定日を取得
                With vasHistory.ActiveSheet
                    ' Column 8 holding "1" marks the selected measurement, and column 6 holds its
                    ' ID; the first such row wins.
                    For lCnt = 0 To .RowCount - 1
                        If .GetText(lCnt, 8) = "1" Then
                            sID = .GetText(lCnt, 6)
                            Exit For
                        End If
                    Next lCnt
                End With

                '0462
                '測定があれば、測定情報を表示。なければ、表示を消す
                If sID <> "" Then
                    If DspMeasMainAndSub(sID) = True Then
                        vasMeas.Visible = True
                        lblMeasID.Text = sID
                        tabPatient.SelectedIndex = 2
                    Else
                        lblMeasID.Text = ""
                    End If
                Else
                    lblMeasID.Text = ""
                    vasMeas.ActiveSheet.RowCount = 0
                End If
                '0462
            End If
        End With
        ' Focus returns to the tree so keyboard navigation keeps working after the panes change.
        trvGroup.Focus()
    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' プロシージャ名    :trvGroup_ItemDrag
    ' 処理定義          :ドラッグを開始
    ' パラメータ        :ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs
    ' 関数値            :なし
    ' 備考              :
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub trvGroup_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles trvGroup.ItemDrag
        ' ドラッグアンドドロップ開始
        DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' プロシージャ名    :trvGroup_DragEnter
    ' 処理定義          :ドラッグされているものがドロップされたときの処理
    ' パラメータ        :ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs
    ' 関数値            :なし
    ' 備考              :
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub trvGroup_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles trvGroup.DragEnter
        ' Every drag entering the tree is offered Move. Checks on what is dragged and where it
        ' lands are made only on drop.
        e.Effect = DragDropEffects.Move
    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' プロシージャ名    :trvGroup_DragDrop
    ' 処理定義          :ドラッグされているものがドロップされたときの処理
    ' パラメータ        :ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs
    ' 関数値            :なし
    ' 備考              :
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub trvGroup_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles trvGroup.DragDrop
        Dim p As Point
        Dim targetNode As TreeNode 'ドロップするノード
        Dim dragNode As TreeNode 'ドラッグされるノード
        Dim dragTempNode As TreeNode 'ドラッグされるノードの退避
        Dim n As Integer
        Dim i As Integer
        Dim bExpanded As Boolean 'ノードの展開状態

        Dim TagNameArray() As String 'タグ情報
        Dim sErrMsg As String 'エラーメッセージ
        Dim tDataFolder() As clsFolder.tFolder

        ' ドロップされたオブジェクトがTreeNodeならドロップを許可
        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", False) Then
            '単に、 p = New Point(e.X, e.Y) だけじゃダメ！
            p = CType(sender, TreeView).PointToClient(New Point(e.X, e.Y))

            'ドロップ先のノードを取得
            targetNode = CType(sender, TreeView).GetNodeAt(p)
            ' A drop on empty space below the last node finds no target and does nothing.
            If targetNode Is Nothing Then
                Exit Sub
            End If
            '患者の場合は、処理しない
            TagNameArray = Split(targetNode.Tag, ":")
            ' Patients cannot contain nodes, so a drop onto any of the three person kinds is
            ' ignored.
            If TagNameArray(0) = "PersonN" _
                Or TagNameArray(0) = "PersonM" _
                Or TagNameArray(0) = "PersonF" Then
                Exit Sub
            End If

            'ドラッグされるノードを取得
            dragNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)

            ' For a dragged folder, its row is read to refuse moving a top-level folder, whose
            ' ParentID is 0. Dragged patients skip this check.
            If dragNode Is Nothing = False Then
                TagNameArray = Nothing
                TagNameArray = Split(dragNode.Tag, ":")
                'フォルダの検索
                If TagNameArray(0) = "Folder" Then
                    If Not objDB.Folder.GetData("WHERE ID = " & TagNameArray(1), tDataFolder, sErrMsg) Then
                        MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
                        Exit Sub
                    End If
                    '移動対象が最上位フォルダならExit
                    If tDataFolder(0).ParentID = 0 Then
                        MsgBox(rm.GetString("M1021"), MsgBoxStyle.Critical, rm.GetString("C4"))
                        Exit Sub
                    End If
                End If
            End If

            'ドラッグするノードの親ノードを記憶する
            dragTempNode = dragNode.Parent

            'ドロップ先が自身または子孫ならExit
            Dim tndChk As TreeNode = targetNode
            ' Walks up from the target through its ancestors. Meeting the dragged node means the
            ' drop is on itself or a descendant, which would make the node its own ancestor.
            Do While tndChk Is Nothing = False
                If tndChk Is dragNode Then
                    Exit Sub
                End If
                tndChk = tndChk.Parent
            Loop

            '同じTreeView内のノードをドラッグした時だけ移動する
            If targetNode.TreeView Is dragNode.TreeView Then
                'ドラッグされたノードをコピーして追加
                targetNode.Nodes.Add(dragNode.Clone())

                '追加したノードを選択
                For i = 0 To targetNode.GetNodeCount(False)
                    ' The clone is found again by matching text, so the first child whose text
                    ' equals the dragged node's text is selected.
                    If targetNode.Nodes.Item(i).Text = dragNode.Text Then
                        trvGroup.SelectedNode = targetNode.Nodes.Item(i)
                        Exit For
                    End If
                Next

                'フォルダ情報の変更
                Call ChgFolderInfo(dragNode, targetNode)

                'ドラッグされたノードを削除
                bExpanded = dragNode.IsExpanded
                ' The expanded state is read before Remove. ChgFolderInfo is called first, while
                ' the original node is still attached under its old parent.
                dragNode.Remove()

                'ドロップ先の子ノードがないならノードの収縮
                If targetNode.GetNodeCount(True) = 0 Then
                    ' The target's icon and expansion follow its new child count, and it is fully
                    ' expanded when the moved node had been expanded.
                    targetNode.Collapse()
                    targetNode.ImageIndex = 0
                    targetNode.SelectedImageIndex = 0
                Else
                    If bExpanded = True Then
                        targetNode.ExpandAll()
                    Else
                        targetNode.Expand()
                    End If
                    targetNode.ImageIndex = 1
                    targetNode.SelectedImageIndex = 1
                End If
                '親ノードの子ノードがないなら閉じる
                If dragTempNode.GetNodeCount(True) = 0 Then
                    ' dragTempNode is the old parent saved before removal; it collapses and takes
                    ' the empty-folder icon once it has no children left.
                    dragTempNode.Collapse()
                    dragTempNode.ImageIndex = 0
                    dragTempNode.SelectedImageIndex = 0
                Else
                    'ドロップ・ドラッグノードは、同じフォルダーの時
                    dragTempNode.Expand()
                    dragTempNode.ImageIndex = 1
                    dragTempNode.SelectedImageIndex = 1
                End If
            End If
        End If
        ' tndSav is reset to black only when the handler reaches its end; the early exits above
        ' leave its color unchanged.
        If tndSav Is Nothing = False Then
            tndSav.ForeColor = System.Drawing.Color.Black
        End If
    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' プロシージャ名    :tlbGraph_ButtonClick
    ' 処理定義          :ボタンクリック時に発生するイベント
    ' パラメータ        :ByVal sender As System.Object,
    '                   :ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs
    ' 関数値            :なし
    ' 備考              :
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub tlbGraph_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbGraph.ButtonClick
        Dim nRet As Integer '選択ボタンのインデックス
        Dim bJudgeHome As Boolean '家庭用血圧計

        Dim tSel() As TypSelectSet '選択された測定日情報
        Dim tUse As TypSelectSet '測定データで使用するデータ
        Dim nSelCnt As Integer '選択された測定日数
        Dim nPos As Integer '選択されている測定日のインデックス
        Dim nPatTmp As Integer '選択されている患者のインデックス
        Dim sID() As String 'ID格納域
        Dim Cnt As Integer 'カウンタ
        Dim sErrMsg As String 'エラーメッセージ
        Dim tData() As clsMeasMain.tMeasMain

        ' Button indexes 3 and 5 through 9 are stopped here with an information message, before
        ' the main dispatch below.
        Select Case tlbGraph.Buttons.IndexOf(e.Button)
            Case 3, 5, 6, 7, 8, 9
                MsgBox(rm.GetString("M1072"), MsgBoxStyle.Information, rm.GetString("C5"))
                Exit Sub
        End Select

        Select Case tlbGraph.Buttons.IndexOf(e.Button)
            '表形式で表示
            '変更できる測定項目リストで詳細に設定
            ' '24時間の血圧・脈拍と活動量のグラフ・表を表示
            '活動量のグラフを表示
            Case 1, 3, 4, 5, 6, 7, 8, 9, 16, 17
                ' CheckVasHistory fills tSel with the checked history rows and sets nSelCnt, nRet
                ' and bJudgeHome; False ends the click.
                If CheckVasHistory(tSel, nSelCnt, nRet, bJudgeHome) = False Then
                    Exit Sub
                End If

                '測定日が複数選択されて、表示が横の場合
                If tlbGraph.Buttons.IndexOf(e.Button) <> 1 Then
                    '起床就床時刻設定
                    If CheckRiseAndSleep(tSel, bJudgeHome, tUse) = False Then
                        Exit Sub
                    End If
                End If

                ' sID lists the data IDs in the order the checked rows appear in the history grid.
                ReDim sID(UBound(tSel))
                For Cnt = 0 To UBound(tSel)
                    sID(Cnt) = tSel(Cnt).sID
                Next Cnt

                Select Case tlbGraph.Buttons.IndexOf(e.Button)
                    Case 1  'ボタン位置 1 → 表内容変更
                        ' Only one frmChgSelSection is kept: while the reference is set, a second
                        ' click only focuses the open form.
                        If fmChgSelSection Is Nothing = False Then
                            fmChgSelSection.Focus()
                            Exit Sub
                        End If
                        Me.Cursor = Cursors.WaitCursor
                        fmChgSelSection = New frmChgSelSection
                        With fmChgSelSection
                            .SetDataID = sID
                            ' For "ja" and "zh" the name is shown last name first; every other
                            ' language shows first name first.
                            Select Case sLang
                                Case "ja", "zh"
                                    .SetPatientInfo = txtLastName.Text.Trim & " " & txtFirstName.Text.Trim
                                Case Else
                                    .SetPatientInfo = txtFirstName.Text.Trim & " " & txtLastName.Text.Trim
                            End Select
                            .MdiParent = fmMain
                            .Show()
                            .WindowState = FormWindowState.Normal
                        End With
                        Me.Cursor = Cursors.Default
                    Case 3  'ボタン位置 3 → サマリー
                        Me.Cursor = Cursors.WaitCursor
                        Dim fmSummary As New frmSummary
                        With fmSummary
                            .SetPatinetID = lblPatientID.Text
                            .SetDataID = sID
                            .SetRise = tUse.sRise
                            .SetBed = tUse.sSleep
                            .MdiParent = fmMain
                            .Show()
                            .ActionGo()
                        End With
                        Me.Cursor = Cursors.Default

                    Case 16, 17 'ボタン位置 16 → プレビュー表示 17 → 印刷
                        ' The print form is closed and recreated on every click; index 16 opens it
                        ' as a preview and index 17 for printing.
                        If fmSetPrint Is Nothing = False Then
                            fmSetPrint.Close()
                            fmSetPrint = Nothing
                        End If
                        Me.Cursor = Cursors.WaitCursor
                        fmSetPrint = New frmSetPrint
                        With fmSetPrint
                            .SetPreview = IIf(tlbGraph.Buttons.IndexOf(e.Button) = 16, True, False)
                            .SetPatientID = lblPatientID.Text
                            .SetDataID = sID
                            .SetRise = tUse.sRise
                            .SetBed = tUse.sSleep
                            ' GetMeasMainData fills tDataMeasOne, and only its first element
                            ' supplies the dates. Part start and period are passed only in
                            ' time-domain analysis mode.
                            Call GetMeasMainData(tDataMeasOne)
                            .StartDate = tDataMeasOne(0).StartAll '<=測定日を渡す
                            .PeriodAll = tDataMeasOne(0).PeriodAll
                            If tDataMeasOne(0).AnalyzeMode = clsCommon.eAnalyzeMode.TimeDomain Then
                                .StartPart = tDataMeasOne(0).StartPart
                                .PeriodPart = tDataMeasOne(0).PeriodPart
                            End If
                            .MdiParent = fmMain
                            .Show()
                            .WindowState = FormWindowState.Normal
                        End With
                        Me.Cursor = Cursors.Default
                    Case 2, 4, 6 To 15
                        Me.Cursor = Cursors.WaitCursor
                        ' A home-monitor selection with button 4 opens the long-trend form.
                        ' Otherwise the graph form gets DrawMode equal to the index minus 3, so
                        ' button 4 gives 1, while index 9 uses the double-graph print mode.
                        If bJudgeHome = True And tlbGraph.Buttons.IndexOf(e.Button) = 4 Then
                            Dim fmDspLongTrend As New frmDspLongTrend
                            With fmDspLongTrend
                                .PatientID = CLng(lblPatientID.Text)
                                Select Case sLang
                                    Case "ja", "zh"
                                        .PatientName = txtLastName.Text.Trim & " " & txtFirstName.Text.Trim
                                    Case Else
                                        .PatientName = txtFirstName.Text.Trim & " " & txtLastName.Text.Trim
                                End Select
                                .DataID = sID
                                .MdiParent = fmMain
                                .Show()
                            End With
                        Else
                            Dim fmDspGraph As New frmDspGraph
                            With fmDspGraph
                                '表内容変更時、縮小同時印刷時、切取、貼付
                                If tlbGraph.Buttons.IndexOf(e.Button) <> 9 Then
                                    .DrawMode = tlbGraph.Buttons.IndexOf(e.Button) - 3
                                Else
                                    .DrawMode = clsCommon.eDrawMode.DrawDobulGraphPrint
                                End If
                                .SetPatientID = lblPatientID.Text
                                .SetRise = tUse.sRise
                                .SetBed = tUse.sSleep
                                Select Case sLang
                                    Case "ja", "zh"
                                        .SetPatientName = txtLastName.Text.Trim & " " & txtFirstName.Text.Trim
                                    Case Else
                                        .SetPatientName = txtFirstName.Text.Trim & " " & txtLastName.Text.Trim
                                End Select
                                .SetDataID = sID
                                .MdiParent = fmMain
                                .Show()
                            End With
                        End If
                        Me.Cursor = Cursors.Default
                End Select

            '測定履歴選択
            Case 11, 12 '測定日降順・昇順
                ' Buttons 11 and 12 sort the history rows by column 0; button 11 passes True for
                ' ascending and button 12 passes False.
                With vasHistory
                    .SuspendLayout()

                    '並び替え
                    .ActiveSheet.SortRows(0, IIf(tlbGraph.Buttons.IndexOf(e.Button) = 11, True, False), False)

                    '最初のレコードを選択
                    For Cnt = 0 To .ActiveSheet.RowCount - 1
                        ' After sorting, the first row marked "1" in column 8 becomes the active
                        ' row again.
                        If .ActiveSheet.GetText(Cnt, 8) = "1" Then
                            .ActiveSheet.ActiveRowIndex = Cnt
                            Exit For
                        End If
                    Next
                    .ResumeLayout()
                End With

            'チェック解除
            Case 14
                ' Button 14 clears the check boxes on the history spread.
                Call ClearReleaseChkBoxOnSpread()

        End Select

    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' プロシージャ名    :CheckVasHistory
    ' 処理定義          :測定選択項目をチェック
    ' パラメータ        :ByRef tSel() As TypSelectSet, ByRef nCnt As Integer,
    '                   :ByRef nRet As Integer, ByRef bJudgeHome As Boolean
    ' 関数値            :なし
    ' 備考              :測定日が1件で複数選択された場合、複数の測定日で
    '                   :複数選択された場合、履歴について選択されてない時
    '                   :測定機器が異なる場合、測定機器が自動測定機でない場合
    '                   :
    ' 変更　　          :自動管理された場合　2011/11/28 Ver 1.0.3005.19204
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Function CheckVasHistory(ByRef tSel() As TypSelectSet, ByRef nCnt As Integer, ByRef nRet As Integer, ByRef bJudgeHome As Boolean) As Boolean
        Dim nCntWk As Integer '仮カウンタ
        Dim nIdx As Integer '行インデックス
        Dim tData() As clsMeasMain.tMeasMain 'データ領域
        Dim sMach As String '測定機器名称
        Dim sErrMsg As String 'エラーメッセージ
        Dim lCnt As Long
        Dim tdtNew As DateTime '更新日時
        Dim tdtCmp As DateTime '更新日時

        ' Outputs are reset first. An empty grid returns the default False with tSel erased and
        ' nCnt at 0.
        Erase tSel
        nCnt = 0

        With vasHistory
            .Focus()

            'レコードがなければExit
            If .ActiveSheet.RowCount = 0 Then
                Exit Function
            End If
            '選択項目をカウント
            For nCntWk = 0 To .ActiveSheet.RowCount - 1
                '終了
                If .ActiveSheet.GetText(nCntWk, 0) = "" Then
                    Exit For
                End If
                ' A checked column 4 adds a row: machine from column 1, rise from 2, sleep from 3,
                ' ID from 6, plus the row index. ReDim Preserve grows the array by one entry per
                ' checked row.
                If vasHistory.ActiveSheet.GetValue(nCntWk, 4) Then
                    ReDim Preserve tSel(nCnt)
                    tSel(nCnt).sMach = .ActiveSheet.GetText(nCntWk, 1) '測定機器
                    tSel(nCnt).sRise = .ActiveSheet.GetText(nCntWk, 2)
                    tSel(nCnt).sSleep = .ActiveSheet.GetText(nCntWk, 3)
                    tSel(nCnt).sID = .ActiveSheet.GetText(nCntWk, 6)
                    tSel(nCnt).nPos = nCntWk
                    nCnt = nCnt + 1
                End If
            Next
            '一件も選択されていないなら最新を選択
            If nCnt = 0 Then
                '更新月日時が一番新しい履歴を選択
                For nCntWk = 0 To .ActiveSheet.RowCount - 1
                    ' tdtCmp starts at DateTime.MinValue, so the first row with a later column-7
                    ' date takes over; on equal dates the earlier row is kept, and nIdx defaults
                    ' to row 0.
                    If .ActiveSheet.GetText(nCntWk, 0) <> "" Then
                        tdtNew = ChgDateFormatToDate(.ActiveSheet.GetText(nCntWk, 7), sLang, sArea)
                        If tdtCmp < tdtNew Then
                            tdtCmp = tdtNew
                            nIdx = nCntWk
                        End If
                    End If
                Next
                ' The chosen newest row is checked in the grid so the on-screen selection matches
                ' tSel.
                .ActiveSheet.SetValue(nIdx, 4, True)
                ReDim tSel(0)
                tSel(0).sMach = .ActiveSheet.GetText(nIdx, 1)
                tSel(0).sRise = .ActiveSheet.GetText(nIdx, 2)
                tSel(0).sSleep = .ActiveSheet.GetText(nIdx, 3)
                tSel(0).sID = .ActiveSheet.GetText(nIdx, 6)
                tSel(0).nPos = nIdx
                nCnt = 1

                If Not objDB.MeasMain.GetData("WHERE ID = " & tSel(0).sID, tData, lCnt, sErrMsg) Then
                    MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
                    Exit Function
                End If
                ' Anything other than exactly one measurement row disables tab index 2 and returns
                ' False.
                If lCnt <> 1 Then
                    tabPatient.TabPages(2).Enabled = False
                    Exit Function
                End If
                tabPatient.TabPages(2).Enabled = True

                '選択状態に変更
                'UpdateUserNameをセット
                .ActiveSheet.ActiveRowIndex = nIdx
                ' The row is marked selected with the login name as updater and written back
                ' through UpdateRecord2.
                tData(0).DataSelected = True
                tData(0).UpdateUserName = LoginName
                If Not objDB.MeasMain.UpdateRecord2(tData(0), tData(0).ID, "", "", sErrMsg) Then
                    MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
                    Exit Function
                End If
            End If
        End With


        '一件選択なら
        If nCnt = 1 Then
            ' With one selection, the four listed 24-hour model strings or an empty machine give
            ' nRet 1 and a non-home result; any other machine gives nRet 2 and a home result.
            sMach = tSel(0).sMach
            If sMach = "TM-2430" _
            OrElse sMach = "TM-2431" _
            OrElse sMach = "TM-2420" _
            OrElse sMach = "TM-2421" _
            OrElse sMach = "" Then '24時間血圧計、不明も同じ
                nRet = 1
                bJudgeHome = False
            Else
                nRet = 2
                bJudgeHome = True
            End If
            Return True
        End If

        '同一日の測定日で２件以上選択されたなら、日付６，日付７をチェック

        '2件目以降で、前の測定機器と連続して１件で選択できないなら
        For nCntWk = 0 To UBound(tSel) - 1
            ' Every pair of selected rows is compared. Any machine mismatch sets nRet to -1, shows
            ' a message and returns False.
            For nIdx = nCntWk + 1 To UBound(tSel)
                sMach = tSel(nCntWk).sMach
                If tSel(nCntWk).sMach <> tSel(nIdx).sMach Then
                    nRet = -1
                    MsgBox(rm.GetString("M1098"), _
                                MsgBoxStyle.Information, rm.GetString("C2"))
                    Return False
                End If
            Next
        Next
        ' When all machines match, sMach holds that shared name, and the two listed home models
        ' return True with nRet 2.
        Select Case sMach
            Case "UA-767PC", "UB-511USB"
                nRet = 2
                bJudgeHome = True
                Return True
            Case Else
                bJudgeHome = False
        End Select

        '2件以上選択されて、該当表示機能もないなら
        If UBound(tSel) > 1 Then
            MsgBox(rm.GetString("M1068"), _
                        MsgBoxStyle.Information, rm.GetString("C2"))
            Return False
        End If

        Return True
    End Function

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' プロシージャ名    :CheckRiseAndSleep
    ' 処理定義          :起床就寝時刻をチェックし、必要なら設定
    ' パラメータ        :ByVal tSel() As TypSelectSet, ByVal bJudgeHome As Boolean,
    '                   :ByRef tUse As TypSelectSet
    ' 関数値            :なし
    ' 備考              :
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Function CheckRiseAndSleep(ByVal tSel() As TypSelectSet, _
                ByVal bJudgeHome As Boolean, ByRef tUse As TypSelectSet) As Boolean

        Dim bRet As Boolean = False

        ' tUse starts empty, and that is what the caller receives when two selections already
        ' share their times.
        tUse.sRise = ""
        tUse.sSleep = ""
        '24時間血圧・脈拍と活動量のグラフ
        If LBound(tSel) = UBound(tSel) Then
            tUse.sRise = tSel(0).sRise
            tUse.sSleep = tSel(0).sSleep
            Return True
        End If

        '24時間以外、一覧表も可

        '起床就寝時刻が異なれば起床就寝時刻設定フォームを表示
        If tSel(0).sRise <> tSel(1).sRise _
        Or tSel(0).sSleep <> tSel(1).sSleep Then
            fmSetRiseSleep = New frmSetRiseSleep
            With fmSetRiseSleep
                .SetDataRise1 = tSel(0).sRise
                .SetDataRise2 = tSel(1).sRise
                .SetDataSleep1 = tSel(0).sSleep
                .SetDataSleep2 = tSel(1).sSleep
                .ShowDialog()
            End With
            ' bActAfterSetTime being False means the dialog did not confirm times, so the caller
            ' stops.
            If bActAfterSetTime = False Then
                Return False
            End If
            tUse.sRise = sSetRise
            tUse.sSleep = sSetSleep
        End If
        bRet = True
        Return bRet
    End Function


End Class
