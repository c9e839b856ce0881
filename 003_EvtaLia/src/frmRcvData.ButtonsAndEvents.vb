' Receives measurement data from a connected device, lets the user pick or register the patient it
' belongs to, saves the chosen rows, and can then erase the device's data or set its clock. Load
' builds the folder/patient tree and shows page 0. btnRcvRetry_Click starts ConnectMeasMach, and
' the mABPM events then report progress: JudgesMach calls OpenPort, and OpenStatus either calls
' RcvMeasData or runs erasing and time setting before ClosePort. The handlers share form state:
' tMeasData holds the received set, sKeepFolder the selected folder's ID, tndTemp the last pressed
' tree node, and bEntry whether Close must ask first. btnDataSave_Click must set bEraseMode and
' bTmsetMode before it reconnects, so that OpenStatus takes the erase/time branch instead of
' receiving.
Option Strict Off
Option Explicit On

Partial Public Class frmRcvData
    Inherits System.Windows.Forms.Form

    Private Sub frmRcvData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clmX As FarPoint.Win.Spread.Column

        Me.Cursor = Cursors.WaitCursor

        ' Removing and then re-adding all six pages leaves the tab collection in TabPage1 to
        ' TabPage6 order, whatever order it had before, so clsTabPageManager built just below sees
        ' the pages in that order.
        With tabCntMain
            .Controls.Remove(TabPage1)
            .Controls.Remove(TabPage2)
            .Controls.Remove(TabPage3)
            .Controls.Remove(TabPage4)
            .Controls.Remove(TabPage5)
            .Controls.Remove(TabPage6)

            .Controls.Add(TabPage1)
            .Controls.Add(TabPage2)
            .Controls.Add(TabPage3)
            .Controls.Add(TabPage4)
            .Controls.Add(TabPage5)
            .Controls.Add(TabPage6)
        End With

        'タブページを登録
        TabPageManager = New clsTabPageManager(tabCntMain)
        'ページ最大枚数
        lnPageMax = TabPageManager.Length - 1

        'ページ初期化
        lnPageNo = 0
        lblMsg.Text = rm.GetString("L2086")

        lblFix19.Visible = False
        lblFix20.Visible = False

        lblMeasMode.Visible = False
        lblFolder.Visible = False

        ' The main form's menu and buttons stay disabled while this form is open; the Closed
        ' handler passes True to turn them back on.
        Call ChgFmMainMenuAndButton(fmMain, False)

        ' Only grid columns 0, 6, 7 and 8 get their headers from the resource strings; the other
        ' columns keep the headers they already have.
        With vasRcvData
            clmX = .ActiveSheet.Columns.Item(0)
            clmX.Label = rm.GetString("L2088")

            clmX = .ActiveSheet.Columns.Item(6)
            clmX.Label = rm.GetString("L2089")

            clmX = .ActiveSheet.Columns.Item(7)
            clmX.Label = rm.GetString("L2090")

            clmX = .ActiveSheet.Columns.Item(8)
            clmX.Label = rm.GetString("L2091")
        End With

        'フォルダを検診者ツリーに表示
        Call SetTrvGroupFolder(trvGroup, imgLstTree)

        '検診者を検診者ツリーに表示
        Call SetTrvGroupMembar(trvGroup, imgLstTree)

        'コントロールを初期化
        Call InitAllControl()

        '機器の利用設定にしたがって、記録方式の機器選択画面の初期設定をする
        Call SetCmbDataMeasMode(cmbMeasMode, cmbMeasID)

        'データ受信状態へ移る
        Call ChgTabPage(0, False)

        '検診者ツリーの全ノードをオープン
        trvGroup.ExpandAll()

        '先頭ノードを選択
        trvGroup.SelectedNode = trvGroup.Nodes(0)

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The device object is disposed before the main menu is re-enabled, and fmRcvData is cleared
    ''' before QuickCommad runs on the main form.
    ''' </summary>
    Private Sub frmRcvData_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

        '血圧計と接続していたら切断
        If mABPM IsNot Nothing Then
            mABPM.Dispose()
            mABPM = Nothing
        End If

        'メニューバー使用可
        Call ChgFmMainMenuAndButton(fmMain, True)

        fmRcvData = Nothing

        Call fmMain.QuickCommad()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' The confirmation is asked only while bEntry is False. A next-receive click, a save with
        ' an empty selection and a finished save each set it True, after which Close shuts the
        ' form without asking.
        If bEntry = False Then
            If MsgBox(rm.GetString("M1078") & rm.GetString("M1093"), MsgBoxStyle.Question + MsgBoxStyle.OkCancel, rm.GetString("C1")) = MsgBoxResult.Cancel Then Exit Sub
        End If

        Me.Close()
    End Sub

    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        '前に戻る
        If lnPageNo = 2 Then
            ' On page 2 the index is stepped back by one before PrevPage is called, so PrevPage
            ' gets 1 there. On any other page it gets lnPageNo unchanged.
            lnPageNo = lnPageNo - 1
        End If

        Call PrevPage(lnPageNo)
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Call NextPage(lnPageNo)
    End Sub

    Private Sub btnNextRcv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextRcv.Click
        ' Marks the entry as handled so Close stops asking, restores the opening message that Load
        ' shows, and then advances like Next.
        bEntry = True
        lblMsg.Text = rm.GetString("L2086")

        Call NextPage(lnPageNo)
    End Sub

    Private Sub btnNewEntryPhase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewEntryPhase.Click
        '規定のページへ移る
        Call ChgTabPage(4, False)
    End Sub

    ''' <summary>
    ''' Cancel returns to page 3, the same page that a successful new entry ends on.
    ''' </summary>
    Private Sub btnNewEntryCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewEntryCancel.Click
        '規定のページへ移る
        Call ChgTabPage(3, False)
    End Sub

    ''' <summary>
    ''' After a confirmation and ChkNewEntry, builds a patient record from the entry boxes and
    ''' passes it to EntryNewPatient. It then shows the record in the labels, rebuilds and expands
    ''' the whole tree so the new patient appears, selects that patient's node by ID, and moves to
    ''' page 3.
    ''' </summary>
    Private Sub btnNewEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewEntry.Click
        If MsgBox(rm.GetString("M1048"), MsgBoxStyle.Question + MsgBoxStyle.OkCancel, rm.GetString("C1")) = MsgBoxResult.Cancel Then Exit Sub

        ' ChkNewEntry already shows the message and focuses the empty box, so this handler only
        ' has to stop.
        If ChkNewEntry() = False Then Exit Sub

        Dim tblPatient As ControlDB.clsPatient.tPatient
        With tblPatient
            .KarteNO = txtKarte.Text.Trim
            ' sKeepFolder holds the ID of the tree folder last selected. It is empty when a
            ' patient node was selected, so the new patient then gets FolderID 0. For example, "3"
            ' becomes FolderID 3 through Val.
            If sKeepFolder <> "" Then
                .FolderID = Val(sKeepFolder)
            Else
                .FolderID = 0
            End If

            .LastName = txtNameLast.Text.Trim
            .FirstName = txtNameFirst.Text.Trim
            .Exclude = True
            ' With no sex chosen, SelectedIndex is -1 and 0 is stored. Otherwise the index itself
            ' is stored, and it is mapped back to a label by the Select below (2 gives L2041).
            .Sex = IIf(cmbSex.SelectedIndex = -1, 0, cmbSex.SelectedIndex)
            .Birthday = dtpBirth.Value
            ' With no item selected, SelectedItem is Nothing. VB string comparison treats Nothing
            ' as equal to "", so MeasMode becomes 0. Otherwise the selected item is converted
            ' late-bound under Option Strict Off.
            Dim sMeasID As String = cmbMeasID.SelectedItem
            .MeasMode = IIf(sMeasID = "", 0, cmbMeasID.SelectedItem)
        End With

        ' If registration fails, focus goes back to txtKarte and the form stays on the entry page
        ' with the tree untouched.
        If EntryNewPatient(tblPatient) = False Then
            txtKarte.Focus()
            Exit Sub
        End If

        ' The ID is read back from tblPatient after EntryNewPatient, and the same ID is used below
        ' to find and select the new node in the rebuilt tree.
        lblID.Text = tblPatient.ID
        lblKarte.Text = tblPatient.KarteNO
        lblNameLast.Text = tblPatient.LastName
        lblNameFirst.Text = tblPatient.FirstName
        lblBirth.Text = tblPatient.Birthday.ToString(ChgDateFormatNo(sLang, sArea))

        ' Only Sex values 0, 1 and 2 set a label; any other value leaves lblSex as it was.
        Select Case tblPatient.Sex
            Case 0
                lblSex.Text = rm.GetString("L2062")
            Case 1
                lblSex.Text = rm.GetString("L2058")
            Case 2
                lblSex.Text = rm.GetString("L2041")
        End Select

        ' These two labels are hidden by Load, but they are still filled with the record's values.
        lblMeasMode.Text = tblPatient.MeasMode
        lblFolder.Text = tblPatient.FolderID

        '検診者ツリーをクリア
        trvGroup.Nodes.Clear()

        'フォルダを検診者ツリーに表示
        Call SetTrvGroupFolder(trvGroup, imgLstTree)

        '検診者を検診者ツリーに表示
        Call SetTrvGroupMembar(trvGroup, imgLstTree)

        '検診者ツリーの全ノードをオープン
        trvGroup.ExpandAll()

        '検診者を選択
        Call SearchTreeNodeAndSelected(trvGroup, trvGroup.Nodes(0), tblPatient.ID)

        '規定のページへ移る
        Call ChgTabPage(3, False)
    End Sub

    ''' <summary>
    ''' Checks txtKarte, then txtNameLast, then txtNameFirst. The first one that is empty after
    ''' Trim, including whitespace only, gets the same message and the focus, and the function
    ''' returns False. Birth date, sex and mode are not checked.
    ''' </summary>
    Private Function ChkNewEntry() As Boolean
        ChkNewEntry = False

        If txtKarte.Text.Trim = "" Then
            MsgBox(rm.GetString("M1063"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
            txtKarte.Focus()
            Exit Function
        End If

        If txtNameLast.Text.Trim = "" Then
            MsgBox(rm.GetString("M1063"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
            txtNameLast.Focus()
            Exit Function
        End If

        If txtNameFirst.Text.Trim = "" Then
            MsgBox(rm.GetString("M1063"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
            txtNameFirst.Focus()
            Exit Function
        End If

        Return True
    End Function

    ''' <summary>
    ''' After a confirmation, resets every control and the page index, and shows page 0, giving the
    ''' same start state Load leaves.
    ''' </summary>
    Private Sub btnDataCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MsgBox(rm.GetString("M1013"), MsgBoxStyle.Question + MsgBoxStyle.OkCancel, rm.GetString("C1")) = MsgBoxResult.Cancel Then Exit Sub

        'コントロールを初期化
        Call InitAllControl()

        '初期画面へ移る
        lnPageNo = 0
        Call ChgTabPage(0, False)
    End Sub

    ''' <summary>
    ''' With chkAllData checked, tMeasData is cut down to the grid rows selected in column 0, while
    ''' tBk keeps the full received set. The full set is restored after an empty selection, a cancel
    ''' or a failed save. A successful save locks the paging and save buttons, and can then start a
    ''' new device connection for erasing and/or time setting.
    ''' </summary>
    Private Sub btnDataSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDataSave.Click
        Dim lnRow As Integer
        Dim lngMeasDataCnt As Integer
        Dim tBk As CommABPM.clsABPM.tMeasData()

        If chkAllData.Checked = True Then
            '選択された行のデータのみ残す
            Dim tSave(UBound(tMeasData)) As CommABPM.clsABPM.tMeasData
            ReDim tBk(UBound(tMeasData))
            tSave = tMeasData
            tBk = tMeasData
            Erase tMeasData

            With vasRcvData
                ' The scan ends at the first row whose column-0 text is empty, which marks the end
                ' of the received rows.
                For lnRow = 0 To .ActiveSheet.RowCount

                    If .ActiveSheet.IsSelected(lnRow, 0) = True Then
                        ' The array grows by one element for each selected row, keeping the
                        ' earlier ones.
                        ReDim Preserve tMeasData(lngMeasDataCnt)
                        tMeasData(lngMeasDataCnt) = tSave(lnRow)
                        lngMeasDataCnt = lngMeasDataCnt + 1
                    End If

                    '受信ﾃﾞｰﾀがなくなったら終了
                    If .ActiveSheet.GetText(lnRow, 0) = "" Then
                        Exit For
                    End If
                Next
            End With
        End If

        ' tBk is set only when the filtering above ran. Without it, restoring leaves tMeasData as
        ' Nothing. bEntry set True here means Close will no longer ask.
        If tMeasData Is Nothing OrElse tMeasData.Length = 0 Then
            MsgBox(rm.GetString("M1064"), MsgBoxStyle.Exclamation, rm.GetString("C2"))

            tMeasData = tBk

            bEntry = True

            Exit Sub
        End If

        ' Cancelled: as when nothing was chosen, the full received set is put back for the next try.
        If MsgBox(rm.GetString("M1044"), MsgBoxStyle.Question + MsgBoxStyle.OkCancel, rm.GetString("C1")) = MsgBoxResult.Cancel Then
            If tBk IsNot Nothing Then tMeasData = tBk
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        'DBに書き込む
        If SaveMeasData() = True Then
            Me.Cursor = Cursors.Default
            lblMsg.Text = rm.GetString("L2087")
        Else
            ' Not saved: as on a cancel, the full received set is put back and the save button stays
            ' on for another try.
            Me.Cursor = Cursors.Default
            If tBk IsNot Nothing Then tMeasData = tBk
            Exit Sub
        End If

        ' After a save, only next receive stays enabled. Save, Prev and Next are turned off, and
        ' Close no longer asks for confirmation.
        bEntry = True

        picCheck5.Image = icoCheck.ToBitmap()
        btnDataSave.Enabled = False
        btnPrev.Enabled = False
        btnNext.Enabled = False
        btnNextRcv.Enabled = True

        ' Index 1 requests erasing, and the Yes/No prompt can still turn it off. Any other index
        ' leaves erasing off. The time setting below follows the same pattern.
        If cmbDataClear.SelectedIndex = 1 Then
            bEraseMode = True
            If MsgBox(rm.GetString("M1118"), MsgBoxStyle.Question + MsgBoxStyle.YesNo, rm.GetString("C1")) = MsgBoxResult.No Then
                '測定データを消去しない
                bEraseMode = False
            End If
        Else
            bEraseMode = False
        End If

        If cmbAdjustTime.SelectedIndex = 1 Then
            bTmsetMode = True

            If MsgBox(rm.GetString("M1119"), MsgBoxStyle.Question + MsgBoxStyle.YesNo, rm.GetString("C1")) = MsgBoxResult.No Then
                '時刻を合わせない
                bTmsetMode = False
            End If
        Else
            bTmsetMode = False
        End If

        ' The flags are read by mABPM_OpenStatus once the new connection reports its port status,
        ' so it erases or sets the time instead of receiving. Close and next receive stay
        ' disabled, and the wait cursor stays on, until OpenStatus turns them back.
        If bEraseMode = True Or bTmsetMode = True Then
            Me.Cursor = Cursors.WaitCursor
            Call ConnectMeasMach()

            btnClose.Enabled = False
            btnNextRcv.Enabled = False
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Returns False when there is no device object. Otherwise it pauses with Sleep(100) and
    ''' returns EraseData's Boolean; the error text is not examined.
    ''' </summary>
    Private Function EraseMeasData() As Boolean
        If mABPM Is Nothing Then Return False

        Sleep(100)

        Dim sErr As String
        EraseMeasData = mABPM.EraseData(sErr)
    End Function

    ''' <summary>
    ''' Sends Now, the PC's local clock, after the same pause and null check as EraseMeasData.
    ''' </summary>
    Private Function SetTimeToABPM() As Boolean
        If mABPM Is Nothing Then Return False

        Call Sleep(100)

        Dim sErr As String

        SetTimeToABPM = mABPM.SetMachTime(Now, sErr)
    End Function

    Private Sub btnRcvRetry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRcvRetry.Click
        Try
            ' Any exception, such as a missing image file from Image.FromFile, is only logged with
            ' the method name. The steps after the failing line, including the connection, are
            ' then skipped.
            picImage.Image = Image.FromFile(Application.StartupPath & "/jpg/DataRcv.JPG")

            lblStatus.Text = rm.GetString("L2035")
            ' DoEvents lets the new status text paint before the page change and connection run.
            Application.DoEvents()

            ' Retry is off and Cancel on while connecting. RetryOver, OpenStatus and
            ' btnRcvCancel_Click swap them back.
            btnRcvRetry.Enabled = False
            btnRcvCancel.Enabled = True

            Call ChgTabPage(1, False)

            Call ConnectMeasMach()
        Catch exc As Exception
            Call WriteLogFile("frmRcvData:btnRcvRetry_Click:" & exc.Message)
        End Try
    End Sub

    Private Sub btnRcvCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRcvCancel.Click

        ' DoCancel runs before Dispose, and the status text changes only when a device object
        ' existed. The button states below are restored in either case.
        If mABPM IsNot Nothing Then
            mABPM.DoCancel()
            mABPM.Dispose()
            mABPM = Nothing

            lblStatus.Text = rm.GetString("L2009")
        End If

        btnPrev.Enabled = True
        btnRcvCancel.Enabled = False
        btnRcvRetry.Enabled = True

    End Sub

    Private Sub cmbMeasMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMeasMode.SelectedIndexChanged
        ' Keeps cmbMeasID at the same index as cmbMeasMode, so the two lists must be parallel and
        ' cmbMeasID must have at least as many items.
        cmbMeasID.SelectedIndex = cmbMeasMode.SelectedIndex
    End Sub

    Private Sub trvGroup_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trvGroup.MouseDown
        Dim vstrTag() As String

        ' tndTemp is the node under the pointer, or Nothing on empty space. AfterCollapse and
        ' AfterExpand set the icon on this node, the one last pressed, rather than on the node in
        ' their event arguments.
        tndTemp = trvGroup.GetNodeAt(e.X, e.Y)

        ' A click that leaves the selection as it is (on the node already selected, or on an expand
        ' box) keeps the selected folder's ID, as trvGroup_AfterSelect keeps it.
        If tndTemp Is Nothing = False AndAlso trvGroup.SelectedNode Is Nothing = False Then
            ' Node tags have the form "Kind:ID": "Folder:3" keeps "3", while a patient tag such as
            ' "PersonM:12" clears sKeepFolder.
            vstrTag = Split(trvGroup.SelectedNode.Tag, ":")
            sKeepFolder = IIf(vstrTag(0) = "Folder", vstrTag(1), "")
        End If
    End Sub

    ''' <summary>
    ''' Clears all detail labels first. A folder node only records its ID; a patient node is looked
    ''' up by the ID in its tag and shown.
    ''' </summary>
    Private Sub trvGroup_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvGroup.AfterSelect
        Dim iRet As Long
        Dim sErr As String
        Dim dtPati() As ControlDB.clsPatient.tPatient
        Dim dtF() As ControlDB.clsFolder.tFolder
        Dim vstrTag() As String

        'コントロールを初期化
        lblID.Text = ""
        lblKarte.Text = ""
        lblNameLast.Text = ""
        lblNameFirst.Text = ""
        lblBirth.Text = ""
        lblSex.Text = ""
        lblMeasMode.Text = ""
        lblFolder.Text = ""

        vstrTag = Split(trvGroup.SelectedNode.Tag, ":")

        'フォルダー選択時
        If vstrTag(0) = "Folder" Then
            sKeepFolder = vstrTag(1)
            Exit Sub
        Else
            sKeepFolder = ""
        End If

        ' Val turns the tag's ID part into a number, so "PersonF:12" gives "WHERE ID = 12".
        ' Exactly one row must come back; otherwise the labels stay cleared.
        If objDB.Patient.GetData("WHERE ID = " & Val(vstrTag(1)), dtPati, iRet, sErr) = False Then Exit Sub
        If iRet <> 1 Then Exit Sub

        lblID.Text = dtPati(0).ID
        lblKarte.Text = dtPati(0).KarteNO
        lblNameLast.Text = dtPati(0).LastName
        lblNameFirst.Text = dtPati(0).FirstName
        lblBirth.Text = dtPati(0).Birthday.ToString(ChgDateFormatNo(sLang, sArea))

        lblMeasMode.Text = dtPati(0).MeasMode
        lblFolder.Text = dtPati(0).FolderID

        '検診者の測定方式が無く、フォルダーの方式が有る場合は、それを代わりに表示する
        If dtPati(0).MeasMode = 0 Then
            ' The folder lookup uses the ID just written to lblFolder. For a patient with mode 0
            ' in folder 3, where the folder has mode 2, lblMeasMode ends as 2; if the lookup
            ' fails, it stays 0.
            If objDB.Folder.GetData("WHERE ID = " & lblFolder.Text.Trim, dtF, sErr) Then
                lblMeasMode.Text = dtF(0).MeasMode
            End If
        End If

        ' Same Sex-to-label mapping as in btnNewEntry_Click.
        Select Case dtPati(0).Sex
            Case 0
                lblSex.Text = rm.GetString("L2062")
            Case 1
                lblSex.Text = rm.GetString("L2058")
            Case 2
                lblSex.Text = rm.GetString("L2041")
        End Select
    End Sub

    Private Sub trvGroup_AfterCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvGroup.AfterCollapse
        If tndTemp Is Nothing = False Then
            ' Image index 0 after a collapse and 1 after an expand, the same pair the drop handler
            ' uses for empty and non-empty folders.
            tndTemp.ImageIndex = 0
            tndTemp.SelectedImageIndex = 0
        End If
    End Sub

    Private Sub trvGroup_AfterExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvGroup.AfterExpand
        If tndTemp Is Nothing = False Then
            tndTemp.ImageIndex = 1
            tndTemp.SelectedImageIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' The dragged TreeNode itself is the drag data. DragEnter allows Move for any data, so the
    ''' type check is done in DragDrop.
    ''' </summary>
    Private Sub trvGroup_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles trvGroup.ItemDrag

        'ノードのドラッグ開始
        Me.DoDragDrop(e.Item, DragDropEffects.Move)

    End Sub

    Private Sub trvGroup_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles trvGroup.DragEnter
        '移動を許可する
        e.Effect = DragDropEffects.Move
    End Sub

    Private Sub trvGroup_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles trvGroup.DragDrop

        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", False) Then

            Dim p As System.Windows.Forms.TreeView = sender

            '移動先の親ノードを取得する
            '座標はクライアント座標に変換する
            Dim pt As System.Drawing.Point = p.PointToClient(New System.Drawing.Point(e.X, e.Y))
            Dim targetNode As System.Windows.Forms.TreeNode = DirectCast(sender, System.Windows.Forms.TreeView).GetNodeAt(pt)

            ' A drop on empty space does nothing.
            If targetNode Is Nothing Then Exit Sub

            Dim vstrTag() As String

            vstrTag = Split(targetNode.Tag, ":")
            '\\検診者の場合
            If vstrTag(0) = "PersonN" Or vstrTag(0) = "PersonM" Or vstrTag(0) = "PersonF" Then
                ' The three patient kinds refuse drops, so only nodes of other kinds, such as
                ' "Folder", can take a dragged node.
                Exit Sub
            End If

            '起点となるTreeNodeを取得する
            Dim sourceNode As System.Windows.Forms.TreeNode = _
                DirectCast(e.Data.GetData("System.Windows.Forms.TreeNode"), _
                           System.Windows.Forms.TreeNode)

            '意味:元となるノードの親ノード
            Dim oldParentNode As System.Windows.Forms.TreeNode = sourceNode.Parent

            'ドロップ先が自身または子孫ならExit
            Dim tndChk As System.Windows.Forms.TreeNode = targetNode
            ' Walks up from the target through its parents. Dropping folder A on its child B meets
            ' A on the way up from B and stops, since a node cannot be placed inside its own
            ' subtree.
            Do While tndChk Is Nothing = False
                If tndChk Is sourceNode Then
                    Exit Sub
                End If
                tndChk = tndChk.Parent
            Loop

            '意味:移動先が同じツリービューか調べる
            If targetNode.TreeView Is sourceNode.TreeView Then

                'ノードを移動する
                targetNode.Nodes.Add(sourceNode.Clone())

                '\\フォルダの情報を入れ替える
                ChgFolderInfo(sourceNode, targetNode)

                '意味:元となるノードの展開状態を調べる
                Dim oldIsExpanded As Boolean = sourceNode.IsExpanded

                '\\元のノードはクリア
                '意味:元となるノードを削除する
                sourceNode.Remove()

                '\\ノードに子ノードが無ければ閉じる
                If targetNode.GetNodeCount(True) = 0 Then
                    ' GetNodeCount(True) counts all descendants, not just direct children.
                    targetNode.Collapse()
                    targetNode.ImageIndex = 0
                    targetNode.SelectedImageIndex = 0
                Else
                    '意味:元となるノードが展開されていたか調べる
                    If oldIsExpanded Then
                        '意味:子ノードをすべて展開する
                        targetNode.ExpandAll()
                    Else
                        '意味:移動先ノードを展開する
                        targetNode.Expand()
                    End If
                    ' The target ends expanded with image 1; ExpandAll is used only when the moved
                    ' node had been expanded, so the moved subtree stays open.
                    targetNode.ImageIndex = 1
                    targetNode.SelectedImageIndex = 1
                End If

                '\\元のノードが空なら、アイコンを変更
                If oldParentNode.GetNodeCount(True) = 0 Then
                    ' After the original is removed, an old parent left with no descendants is
                    ' collapsed and given image 0; otherwise it is expanded and given image 1.
                    oldParentNode.Collapse()
                    oldParentNode.ImageIndex = 0
                    oldParentNode.SelectedImageIndex = 0
                Else
                    oldParentNode.Expand()
                    oldParentNode.ImageIndex = 1
                    oldParentNode.SelectedImageIndex = 1
                End If
            End If
        End If

    End Sub

    Private Sub txtKarte_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKarte.Enter
        ' Each of the three entry boxes calls TextSelect when it gets focus.
        Call TextSelect(txtKarte)
    End Sub

    Private Sub txtNameLast_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNameLast.Enter
        Call TextSelect(txtNameLast)
    End Sub

    Private Sub txtNameFirst_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNameFirst.Enter
        Call TextSelect(txtNameFirst)
    End Sub

    Private Sub mABPM_InitStatus(ByVal bRet As Boolean, ByVal sErr As String) Handles mABPM.InitStatus
        If bRet Then
            ' DoEvents after each status change lets the label repaint while the device work is
            ' still going on.
            lblStatus.Text = rm.GetString("L2004")
        Else
            lblStatus.Text = rm.GetString("L2005")
        End If
        Application.DoEvents()
    End Sub

    Private Sub mABPM_ConnectedUSB(ByVal bRet As Boolean, ByVal sConn As String) Handles mABPM.ConnectedUSB
        ' Picks the status text for a successful or failed USB connection.
        lblStatus.Text = IIf(bRet, rm.GetString("L2007"), rm.GetString("L2176"))
        Application.DoEvents()
    End Sub

    Private Sub mABPM_JudgesMach(ByVal bRet As Boolean, ByVal sConnected As String, ByVal TimeSet As CommABPM.clsABPM.tTimeSet, ByVal dtMach As System.DateTime, ByVal sErr As String) Handles mABPM.JudgesMach
        Try
            ' sAutoMach changes only on success; on failure it keeps its previous value, and the
            ' picture and combo below follow that value. The model name picks the picture under
            ' the startup path's jpg folder and whether cmbMeasMode is enabled. Only one listed
            ' name disables it, and any unlisted name clears the picture.
            If bRet Then
                sAutoMach = ChgTMName(sConnected)
                lblStatus.Text = rm.GetString("L2179")
            Else
                lblStatus.Text = rm.GetString("L2180")
            End If

            Select Case sAutoMach
                Case "TM-2431", "TM-2430"
                    picImage.Image = Image.FromFile(Application.StartupPath & "/jpg/RcvTM.JPG")
                    cmbMeasMode.Enabled = True
                Case "UA-767PC"
                    picImage.Image = Image.FromFile(Application.StartupPath & "/jpg/RcvUA.JPG")
                    cmbMeasMode.Enabled = True

                Case "UB-511USB"
                    picImage.Image = Image.FromFile(Application.StartupPath & "/jpg/RcvUB.JPG")
                    cmbMeasMode.Enabled = False
                Case Else
                    picImage.Image = Nothing
                    cmbMeasMode.Enabled = True
            End Select

            Application.DoEvents()

            ' OpenPort is called whether or not the check succeeded, as long as the device object
            ' still exists.
            If mABPM IsNot Nothing Then _
                mABPM.OpenPort(False, sErr)

        Catch exc As Exception
            Call WriteLogFile("frmRcvData:mABPM_JudgesMach:" & exc.Message)
        End Try
    End Sub

    Private Sub mABPM_RetryOver() Handles mABPM.RetryOver
        ' Stops the wait loop and puts Retry and Prev back on, with Cancel off. The device object
        ' itself is kept.
        mABPM.StopWaitLoop(False)

        MsgBox(rm.GetString("M1100"), MsgBoxStyle.Exclamation, rm.GetString("C2"))

        btnRcvRetry.Enabled = True
        btnRcvCancel.Enabled = False

        btnPrev.Enabled = True
    End Sub

    Private Sub mABPM_OpenStatus(ByVal bRet As Boolean, ByVal sErr As String, ByVal sKind As String) Handles mABPM.OpenStatus
        If bRet Then
            ' On success, the branch depends on the flags set by btnDataSave_Click. Erasing runs
            ' before time setting, each flag is cleared after its step, and the port is closed
            ' before any failure is reported. The failure path returns before the Retry/Cancel
            ' reset at the end.
            lblStatus.Text = rm.GetString("L2001")
        Else
            lblStatus.Text = rm.GetString("L2177")
            Me.Cursor = Cursors.Default
            ' Erasing or setting the time after a save: each asked step is reported as failed, and
            ' Close and next receive come back as when the steps have run.
            If bEraseMode = True Or bTmsetMode = True Then
                If bEraseMode = True Then MsgBox(rm.GetString("L2049"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
                If bTmsetMode = True Then MsgBox(rm.GetString("L2038"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
                bEraseMode = False
                bTmsetMode = False
                btnClose.Enabled = True
                btnNextRcv.Enabled = True
            End If
            Exit Sub
        End If

        Application.DoEvents()

        ' If the device object has been cleared, for example by btnRcvCancel_Click, neither branch
        ' runs, but the cursor and buttons below are still reset.
        If mABPM IsNot Nothing Then
            '初期化モードの場合
            If bEraseMode = True Or bTmsetMode = True Then

                ' Both results start True, so a step that was not asked for never shows its
                ' failure message.
                Dim bRsult As Boolean = True
                Dim bTsetRsult As Boolean = True

                If bEraseMode = True Then
                    bRsult = EraseMeasData()
                    bEraseMode = False
                End If

                If bTmsetMode = True Then
                    bTsetRsult = SetTimeToABPM()
                    bTmsetMode = False
                End If

                mABPM.ClosePort("")
                Me.Cursor = Cursors.Default

                If bRsult = False Then
                    MsgBox(rm.GetString("L2049"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
                End If

                If bTsetRsult = False Then
                    MsgBox(rm.GetString("L2038"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
                End If

                btnClose.Enabled = True
                btnNextRcv.Enabled = True
            Else
                RcvMeasData()
            End If
        End If

        Me.Cursor = Cursors.Default

        btnRcvRetry.Enabled = True
        btnRcvCancel.Enabled = False
    End Sub

    Private Sub mABPM_CloseStatus(ByVal bRet As Boolean, ByVal sErr As String) Handles mABPM.CloseStatus
        ' Shows whether the port closed, then stops the device's wait loop.
        If bRet Then
            lblStatus.Text = rm.GetString("L2019")
        Else
            lblStatus.Text = rm.GetString("L2018")
        End If
        Application.DoEvents()

        mABPM.StopWaitLoop(False)
    End Sub

    Private Sub mABPM_UnConnectedUSB(ByVal sConn As String) Handles mABPM.UnConnectedUSB
        ' A USB disconnect shows its status and stops the wait loop in the same way as
        ' CloseStatus.
        lblStatus.Text = rm.GetString("L2178")
        Application.DoEvents()

        mABPM.StopWaitLoop(False)
    End Sub

End Class
