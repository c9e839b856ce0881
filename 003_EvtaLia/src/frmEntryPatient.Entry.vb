' Drives a multi-page wizard that registers a new patient and manages the folder tree that
' patients are filed under. Opening the form deletes leftover TEMP patient records, then
' InitControls inserts a fresh TEMP row and shows its ID in lblID. The Next and Prev buttons step
' lnPageNo through the tab pages via ChgTabPage, and the Entry button validates input with
' ChkInputData and overwrites that TEMP row through EntryData before a new TEMP row is made. The
' tree commands act on tndTemp, the node last under the mouse, and share bRenFolder with
' trvGroup_AfterLabelEdit, which uses it to decide whether a finished label edit inserts a folder
' or renames one. Closing the form deletes TEMP rows again and hands control back to fmMain.
Option Strict Off
Option Explicit On
Imports ControlDB
Imports System.Text
Partial Public Class frmEntryPatient
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Write-only setter; the value is kept in lnMeasMode as given, with no conversion or check.
    ''' </summary>
    Public WriteOnly Property SetMeasMode() As Object
        Set(ByVal Value As Object)
            lnMeasMode = Value
        End Set
    End Property

	''' <summary>
	''' Order matters here: TabPageManager and lnPageMax must exist before ChgTabPage runs, and
	''' InitControls inserts the new TEMP patient only after the old TEMP rows are deleted, so the
	''' TEMP lookup in InsertTempNewRecord finds the fresh row.
	''' </summary>
	Private Sub frmEntryPatient_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		
		'***********************************************************************
		'機能：　このフォームにコントロールが読み込まれるときに発生
		'戻り値：なし
		'***********************************************************************
		
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		'前回ゴミで残っているデータを削除
		ChgFmMainMenuAndButton(fmMain, False)
		
		'Delete Temp Record
		
		objDB.Patient.DeleteRecord("", "TEMP", "", "", "")
		
		'TabPageマネージャーオブジェクトを作成
		TabPageManager = New clsTabPageManager(tbcMain)

        ' Highest page index: with three tab pages Length is 3 and lnPageMax is 2, the bound that
        ' btnNext and btnPrev keep lnPageNo within.
        lnPageMax = TabPageManager.Length - CLng(1)

        ToolBarButton1.ToolTipText = rm.GetString("L2012") '新規フォルダー作成
        ToolBarButton2.ToolTipText = rm.GetString("L2011") 'フォルダー名称変更

        ToolBarButton3.ToolTipText = rm.GetString("L2013") 'フォルダー削除

        'コンテキスト メニュー
        MenuItem1.Text = rm.GetString("L2166")
        MenuItem2.Text = rm.GetString("L2167")
        MenuItem3.Text = rm.GetString("L2168")

        '接続先を設定
        SetCmbDataMeasMode(cmbMeasMode, cmbID)

        'コントロールを初期化
        InitControls()

		'TABページをTOPページに設定
        ChgTabPage(0, False)

        'Treeview　に　グループデータ　読み込み
        SetTrvGroupFolder(trvGroup, imgLstTree)

        trvGroup.ExpandAll()

        '===================================================================================================================
        'ToolbarのImageListを一回nothingに設定し、リセットする
        tlbFolder.ImageList = Nothing
        'ToolbarのImageListを設定
        tlbFolder.ImageList = imgLstTlbTree
        ToolBarButton1.ImageIndex = 0
        ToolBarButton2.ImageIndex = 1
        ToolBarButton3.ImageIndex = 2
        '===================================================================================================================
        trvGroup.SelectedNode = trvGroup.TopNode
        ' Until the user clicks a node, the folder commands act on the top node.
        tndTemp = trvGroup.SelectedNode
        Me.Cursor = System.Windows.Forms.Cursors.Default
		
	End Sub
	
	''' <summary>
	''' Deletes the TEMP placeholder again, so a patient started but never registered leaves no row,
	''' then re-enables fmMain, clears the fmEntryPatient reference and calls fmMain.QuickCommad.
	''' </summary>
	Private Sub frmEntryPatient_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
		
		'***********************************************************************
		'機能：　クローズ
		'戻り値：なし
		'***********************************************************************
		
		'Delete Temp Record
		
		objDB.Patient.DeleteRecord("", "TEMP", "", "", "")
		
		'Main MenuとButtonを利用可能にする
		ChgFmMainMenuAndButton(fmMain, True)
		
        'フォーム＝なしを設定
        fmEntryPatient = Nothing
        '======================================================================================
        'クイック　選択に移る
        fmMain.QuickCommad()

	End Sub
	
	Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
		
		'***********************************************************************
		'機能：　「次ページへ>」Buttonを押され時に発生
		'戻り値：なし
		'***********************************************************************
		
        If lnPageNo = 0 Then '基本ページの場合
            bAdd = False
            ' Leaving the first page with no folder chosen falls back to the top tree node; its
            ' Tag has the form "Folder:ID", so "Folder:1" puts 1 into lblFolder, which EntryData
            ' later parses as FolderID.
            If lblFolderName.Text = "" Then
                lblFolderName.Text = trvGroup.TopNode.Text
                Dim st() As String = Split(CStr(trvGroup.TopNode.Tag), ":")
                lblFolder.Text = st(1)
            End If
        End If
		
		If lnPageNo < lnPageMax Then
			
			lnPageNo = lnPageNo + 1
			
			ChgTabPage(lnPageNo)
			
			btnPrev.Enabled = True
            bAdd = False

        End If
		
		' Reaching the last page takes two presses. With lnPageMax 2, the press from page 1 shows
		' page 2 and flips bAdd to True, leaving Next on and Entry off; the following press calls
		' ChgTabPage(2, True), which draws all three check marks, flips bAdd to False, turns Next
		' off and Entry on.
		If lnPageNo = lnPageMax Then
			
            ChgTabPage(lnPageNo, bAdd)
			
            bAdd = Not bAdd
            btnNext.Enabled = bAdd
            btnEntry.Enabled = Not bAdd

        End If
		
	End Sub
	
	
	Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
		
		'***********************************************************************
		'機能：　「<前ページへ」ボタンがクリックされた時に発生
		'戻り値：なし
		'***********************************************************************
		
		If lnPageNo = lnPageMax Then
			
			' Leaving the last page withdraws Entry, so registering again needs the confirming
			' Next press on the last page.
			btnEntry.Enabled = False
			
		End If
		
		If lnPageNo > 0 Then
			
			lnPageNo = lnPageNo - 1
			
			ChgTabPage(lnPageNo)
			
			btnNext.Enabled = True
        End If

        If lnPageNo = 0 Then
            btnPrev.Enabled = False

            '==============================================================================================
        End If

    End Sub

	''' <summary>
	''' Entry flow is confirm, validate, save; the form resets only when EntryData succeeds, so a
	''' validation or database failure keeps all typed values and the same TEMP ID.
	''' </summary>
	Private Sub btnEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEntry.Click
		
		'***********************************************************************
		'機能：　「登録」Buttonをクリックの時に発生
		'戻り値：なし
		'***********************************************************************
		' 新規に登録済みのカルテＩＤの場合、使えない
		' 戻り値：なし
		'***********************************************************************
		Dim bRet As Boolean
		Dim lnX As Integer
		
        lnX = MsgBox(rm.GetString("M1048"), MsgBoxStyle.OkCancel + MsgBoxStyle.Question, rm.GetString("C1"))
		Select Case lnX
			
			Case MsgBoxResult.Ok
				
				If ChkInputData = False Then
					Exit Sub
				End If
				
				bRet = EntryData
				
			Case MsgBoxResult.Cancel
				
				bRet = False
				
		End Select
		
		
		' bRet is True only on the OK path, so InitControls receives False here and inserts a
		' fresh TEMP row for the next patient; InitControls also sets lnPageNo to 0, so ChgTabPage
		' returns to the first page.
		If bRet = True Then
			
			'コントロールを初期化
			InitControls(IIf(lnX = MsgBoxResult.Cancel, True, False))
			
			'クリア画面
			ClearAll()
			
			'TABページをTOPページに設定
			ChgTabPage(lnPageNo)
			
		End If
		
	End Sub
	
	Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
		
		'***********************************************************************
		'機能：　「前の画面に戻る」Buttonをクリックの時に発生
		'戻り値：なし
		'***********************************************************************
		
		Me.Close()
		
	End Sub
	
	''' <summary>
	''' Resets the form without saving: InitControls(True) skips inserting another TEMP row, so
	''' lblID keeps the current placeholder's ID.
	''' </summary>
	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		
		'***********************************************************************
		'機能：　「Cancel」Buttonをクリックの時に発生
		'戻り値：なし
		'***********************************************************************
		
		If MsgBox(rm.GetString("M1007"), MsgBoxStyle.YesNo + MsgBoxStyle.Question, rm.GetString("C1")) = MsgBoxResult.No Then
			
			Exit Sub
			
		End If
		
		'コントロールを初期化
		InitControls(True)
		
		'クリア画面
		ClearAll()
		
		'TABページをTOPページに設定
		ChgTabPage(lnPageNo)
		
	End Sub
	
	Private Sub txtHeight_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHeight.KeyPress
		
		'***********************************************************************
		'機能：　入力文字がRealかどうかを判断する
		'戻り値：なし
		'***********************************************************************
		
		ChkKeyPressSng(e)
		
	End Sub
	
	Private Sub txtWeight_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWeight.KeyPress
		
		'***********************************************************************
		'機能：　入力文字がRealかどうかを判断する
		'戻り値：なし
		'***********************************************************************
		
		ChkKeyPressSng(e)
		
	End Sub

	''' <summary>
	''' Routes presses by the button's position in tlbFolder.Buttons: index 1 creates, 2 deletes and
	''' 3 renames a folder, while index 0 matches no case and does nothing.
	''' </summary>
	Private Sub tlbFolder_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbFolder.ButtonClick
		
		'***********************************************************************
		'機能：　ToolBarがクリックされたときに発生する
		'戻り値：なし
		'***********************************************************************
		
		Select Case tlbFolder.Buttons.IndexOf(e.Button)
			
			Case 1 
				'フォルダーを作成する
				MenuItem1_Click(sender, e)
				
			Case 2
				'フォルダーを削除する
				MenuItem2_Click(sender, e)
				
			Case 3
				'フォルダー名称を変更
				MenuItem3_Click(sender, e)
				
		End Select
		
	End Sub
	
	''' <summary>
	''' Adds an empty child under the clicked node and starts editing its label; the folder row is
	''' written only in trvGroup_AfterLabelEdit, which sees bRenFolder False and inserts.
	''' </summary>
	Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
		
		'***********************************************************************
		'機能：　グルーを作成する
		'戻り値：なし
		'***********************************************************************
		
		Dim objNode As System.Windows.Forms.TreeNode
		
		If tndTemp Is Nothing Then Exit Sub
		
		tndTemp.Nodes.Add("")
		tndTemp.Expand()
        ' Existing children already carry "Folder:ID" tags, so the first child with an empty Tag
        ' is the node just added; it is tagged "Folder:-1" until the inserted row's ID replaces
        ' it.
        For Each objNode In tndTemp.Nodes
            If objNode.Tag = "" Then
                objNode.Tag = "Folder:-1"
                objNode.ImageIndex = 0
                objNode.SelectedImageIndex = 0
                trvGroup.LabelEdit = True
                objNode.BeginEdit()
                Exit For
            End If
        Next objNode

        bRenFolder = False

    End Sub
	
	''' <summary>
	''' Deletes the clicked folder only after three checks pass: no patient row has that FolderID,
	''' the folder row can be read, and its ParentID is not 0, which marks the root. The tree node
	''' is removed only after the database delete succeeds.
	''' </summary>
	Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
		
		'***********************************************************************
		'機能：　グルーを削除する
		'戻り値：なし
		'***********************************************************************
		
		Dim sStatus As String
		Dim stTreeTag() As String
		Dim stFolder() As clsFolder.tFolder
		
		If tndTemp Is Nothing Then Exit Sub
		
		' Tag "Folder:12" splits into "Folder" and "12"; index 1 is the folder ID used in every
		' query below.
		stTreeTag = Split(CStr(tndTemp.Tag), ":")

        If objDB.Patient.CreateRecordSet("WHERE FolderID = " & stTreeTag(1), sStatus) = False Then
            MsgBox(sStatus, MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Sub
        Else
            ' The reader is closed on both branches before objDB.Patient is used again.
            If objDB.Patient.HasRows() = True Then
                objDB.Patient.CloseReader()
                MsgBox(rm.GetString("M1042"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
                Exit Sub
            Else
                objDB.Patient.CloseReader()

            End If
            
        End If

        If objDB.Folder.GetData("WHERE ID = " & stTreeTag(1), stFolder, sStatus) = False Then
			MsgBox(sStatus, MsgBoxStyle.Critical, rm.GetString("C4"))
			Exit Sub
		End If
		
		If stFolder(0).ParentID = 0 Then
			MsgBox(rm.GetString("M1023"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
			Exit Sub
		End If
		
		If objDB.Folder.DeleteRecord(stTreeTag(1), sStatus) = False Then
			MsgBox(sStatus, MsgBoxStyle.Critical, rm.GetString("C4"))
			Exit Sub
		End If
		
		tndTemp.Remove()
		
    End Sub
	
	''' <summary>
	''' Rename: bRenFolder True tells trvGroup_AfterLabelEdit to update the existing row instead of
	''' inserting one.
	''' </summary>
	Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
		
		'***********************************************************************
		'機能：　グルー名称を変更する
		'戻り値：なし
		'***********************************************************************
		
		If tndTemp Is Nothing Then Exit Sub
		trvGroup.SelectedNode = tndTemp
		trvGroup.LabelEdit = True
		trvGroup.SelectedNode.BeginEdit()
        bRenFolder = True

    End Sub
	
	''' <summary>
	''' Keeps cmbID on the same index as cmbMeasMode, because EntryData saves cmbID.Text, not the
	''' visible mode text.
	''' </summary>
	Private Sub cmbMeasMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMeasMode.SelectedIndexChanged
		
		'接続先を設定
		cmbID.SelectedIndex = cmbMeasMode.SelectedIndex
		
	End Sub
	
	''' <summary>
	''' Every Enter handler below passes its own box to TextSelect; a new text box needs its own
	''' handler to get the same behaviour.
	''' </summary>
	Private Sub txtKarte_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKarte.Enter
		
		TextSelect(txtKarte)
		
	End Sub
	
	Private Sub txtName2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName2.Enter
		
		TextSelect(txtName2)
		
	End Sub
	
	Private Sub txtName1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName1.Enter
		
		TextSelect(txtName1)
		
	End Sub
	
	Private Sub txtHeight_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHeight.Enter
		
		TextSelect(txtHeight)
		
	End Sub
	
	Private Sub txtWeight_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWeight.Enter
		
		TextSelect(txtWeight)
		
	End Sub
	
	Private Sub txtAddress_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddress.Enter
		
		TextSelect(txtAddress)
		
	End Sub
	
	Private Sub txtPhone_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPhone.Enter
		
		TextSelect(txtPhone)
		
	End Sub
	
	Private Sub txtInsurance_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInsurance.Enter
		
		TextSelect(txtInsurance)
		
	End Sub
	
	Private Sub txtEmail_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmail.Enter
		
		TextSelect(txtEmail)
		
	End Sub
	
	Private Sub txtPhysician_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPhysician.Enter
		
		TextSelect(txtPhysician)
		
	End Sub
	
	Private Sub txtMedicine_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMedicine.Enter
		
		TextSelect(txtMedicine)
		
	End Sub
	
	Private Sub txtComment1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComment1.Enter
		
		TextSelect(txtComment1)
		
	End Sub
	
	Private Sub txtComment2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComment2.Enter
		
		TextSelect(txtComment2)
		
	End Sub
	
    ''' <summary>
    ''' Resets the wizard to the first page and, unless bCancelmode is True, inserts a new TEMP
    ''' patient row. Always returns True, even when the insert fails; that case reaches EntryData
    ''' only as an empty lblID.
    ''' </summary>
    Private Function InitControls(Optional ByVal bCancelmode As Boolean = False) As Boolean

        '***********************************************************************
        '機能：　コントロールを初期化する
        'パラメータ： bCancelmode : Ｂｕｔｔｏｎのキャンセルボタンをクリックの時に発生する時、ＴＲＵＥに設定する
        '但し、EMBは新規にＤＢの更新を行わない
        '戻り値：TRUE:成功、FALSE:失敗
        '***********************************************************************

        Dim bRet As Boolean
		Dim lnNextID As Long
        
		bRet = False
		
		'Other　TAB Page
		lnPageNo = 0
		
		'Clear Image
		picCheck1.Image = Nothing
		picCheck2.Image = Nothing
		picCheck3.Image = Nothing
		trvGroup.ExpandAll()
        'カルテＩＤを取得
        If bCancelmode = False Then
            ' lblID takes the new TEMP row's ID; on failure it is cleared so no saved patient is reused.
            If InsertTempNewRecord(lnNextID) Then lblID.Text = CStr(lnNextID) Else lblID.Text = ""
        End If

        dtpBirth.Format = DateTimePickerFormat.Custom
        ' The birth date format follows sLang and sArea, and the value starts at FIXDATE, which
        ' ClearAll also restores.
        dtpBirth.CustomFormat = ChgDateFormatNo(sLang, sArea)
        dtpBirth.Value = FIXDATE
		
		bRet = True
		
		InitControls = bRet
		
	End Function

	''' <summary>
	''' Creates the placeholder patient that EntryData later overwrites and returns its database ID
	''' in lnNextID. The row is filed under the root folder and carries TEMP in KarteNo and both
	''' names.
	''' </summary>
	Private Function InsertTempNewRecord(ByRef lnNextID As Long) As Boolean
		
		'***********************************************************************
		'機能：　Insert Temp Patient record
		'戻り値：TRUE:成功、FALSE:失敗
		'***********************************************************************
		
		Dim stPatient As ControlDB.clsPatient.tPatient
		Dim lnRootID As Long
		Dim sStatus As String
		Dim bRet As Boolean
		
		bRet = False
		
		If objDB.Folder.CreateRecordSet("WHERE ParentID = 0", sStatus) = False Then
			' 登録失敗の場合、 DB.ERRを戻る
			MsgBox(sStatus, MsgBoxStyle.Critical, rm.GetString("C4"))
			InsertTempNewRecord = bRet
			Exit Function
		End If
		
		' Keeps the ID of the last row read with ParentID 0; if none is read, lnRootID stays 0.
		Do Until objDB.Folder.Read = False
			lnRootID = objDB.Folder.ID
		Loop 
		
		objDB.Folder.CloseReader()
		
		stPatient.KarteNO = "TEMP"
		stPatient.FolderID = lnRootID
		stPatient.LastName = "TEMP"
		stPatient.FirstName = "TEMP"
        stPatient.Birthday = Now

        If objDB.Patient.InsertRecord(stPatient, sStatus) = False Then
			' 登録失敗の場合、 DB.ERRを戻る
			MsgBox(sStatus, MsgBoxStyle.Critical, rm.GetString("C4"))
			InsertTempNewRecord = bRet
			Exit Function
		End If

        'レコードセットを作成
        If objDB.Patient.CreateRecordSet("WHERE KarteNo = 'TEMP'", sStatus) = False Then
            ' 失敗の場合、　DB.ERRを戻る
            MsgBox(sStatus, MsgBoxStyle.Critical, rm.GetString("C4"))
            objDB.Patient.CloseReader()
            InsertTempNewRecord = bRet
            Exit Function
        End If

        ' Takes the first TEMP row. Load deletes old TEMP rows and ChkInputData forbids TEMP as a
        ' real KarteNo, so the fresh row is normally the only match; if nothing is read, 1 is
        ' used.
        If objDB.Patient.Read Then
			lnNextID = objDB.Patient.ID
		Else
			lnNextID = 1
		End If
		
		objDB.Patient.CloseReader()
		
		bRet = True
		
		InsertTempNewRecord = bRet
		
	End Function
	
	''' <summary>
	''' Shows one wizard page and updates the three step icons. With bMode False it hides pages 0 to
	''' lnPageMax and shows lnIndex; with bMode True it only selects the last tab and adds 1 to the
	''' local lnIndex. Example: lnIndex 2 with bMode True becomes 3, so all three icons show
	''' icoCheck.
	''' </summary>
	Private Function ChgTabPage(ByVal lnIndex As Long, Optional ByVal bMode As Boolean = False) As Boolean
		
		'***********************************************************************
		'機能：　TABページを変更する
		'戻り値：TRUE:成功、FALSE:失敗
		' 登録済みモードの場合、「次のぺージへ」をクリックの時、ＴＲＵＥ
		'***********************************************************************
		
		Dim i As Long
		
		ChgTabPage = False
		
		If bMode = True Then
			
			tbcMain.SelectedIndex = TabPageManager.Length - 1
			
			lnIndex = lnIndex + 1
			
		Else
			
			For i = 0 To lnPageMax
				
				TabPageManager.ChangeTabPageVisible(i, False)
				
			Next i
			
			TabPageManager.ChangeTabPageVisible(lnIndex, True)
			
		End If
		
		'画像を整理
		picCheck1.Image = Nothing
		picCheck2.Image = Nothing
		picCheck3.Image = Nothing
		
		' icoCheck marks a finished step and icoCurrent the current one; an index above 3 matches
		' no case and leaves all three icons empty.
		Select Case lnIndex
			
			Case 0
				
				picCheck1.Image = icoCurrent.ToBitmap
				
			Case 1
				
				picCheck1.Image = icoCheck.ToBitmap
				picCheck2.Image = icoCurrent.ToBitmap
				
			Case 2
				
				picCheck1.Image = icoCheck.ToBitmap
				picCheck2.Image = icoCheck.ToBitmap
				picCheck3.Image = icoCurrent.ToBitmap
				
			Case 3
				
				picCheck1.Image = icoCheck.ToBitmap
				picCheck2.Image = icoCheck.ToBitmap
				picCheck3.Image = icoCheck.ToBitmap
				
		End Select
		
		'ボタンを設定
		If lnIndex = 0 Then
			
			' Only the first page forces the buttons; other pages keep whatever the caller set.
			btnEntry.Enabled = False
			btnPrev.Enabled = False
			btnNext.Enabled = True
			
		End If
		
		ChgTabPage = True
		
	End Function
	
	''' <summary>
	''' Empties every entry field and restores defaults: first sex entry, FIXDATE birth date, the
	''' first radio button of each group (saved as 1 by EntryData) and no measurement mode, saved as
	''' 0. Clearing lblFolderName makes btnNext fill in the top folder again.
	''' </summary>
	Private Function ClearAll() As Boolean
		
		'***********************************************************************
		'機能：　画面をClearする
		'戻り値：TRUE:成功、FALSE:失敗
		'***********************************************************************
		
		Dim bRet As Boolean
		
		bRet = False
		
		'基本データ
        txtKarte.Text = ""
        txtName1.Text = ""
        txtName2.Text = ""
		lblFolderName.Text = ""
		lblFolder.Text = ""
		cmbSex.SelectedIndex = 0
        dtpBirth.Value = FIXDATE
		txtHeight.Text = ""
		txtWeight.Text = ""
		txtAddress.Text = ""
		txtPhone.Text = ""
		txtInsurance.Text = ""
		txtEmail.Text = ""
		txtPhysician.Text = ""
		txtMedicine.Text = ""
		txtComment1.Text = ""
		txtComment2.Text = ""
		
		rdBtn11.Checked = True
		rdBtn21.Checked = True
		rdBtn31.Checked = True
		rdBtn41.Checked = True
		
		'接続先
		cmbMeasMode.SelectedIndex = - 1
		
		bRet = True
		
		ClearAll = bRet
		
	End Function
	
	''' <summary>
	''' Saves the form as the patient whose ID is in lblID by updating the TEMP row rather than
	''' inserting one. Returns False when the KarteNo lookup fails, the KarteNo already exists,
	''' lblID is empty or the update fails.
	''' </summary>
	Private Function EntryData() As Boolean
		
		'***********************************************************************
		'機能：　データを入力する
		'戻り値：TRUE:成功、FALSE:失敗
		'***********************************************************************
		
		Dim sStatus As String
		Dim stPatient As ControlDB.clsPatient.tPatient
		Dim bRet As Boolean

        bRet = False
		
		' Single quotes are doubled before the KarteNo goes into the SQL text, so A'1 is searched
		' as 'A''1'. The value is trimmed here and on save, so duplicates are compared on trimmed
		' text.
		If objDB.Patient.CreateRecordSet("WHERE KarteNo = '" & txtKarte.Text.Trim.Replace("'", "''") & "'", sStatus) = False Then
			MsgBox(sStatus, MsgBoxStyle.Critical, rm.GetString("C4"))
			Exit Function
		End If
		
		If objDB.Patient.HasRows() = True Then
			objDB.Patient.CloseReader()
			MsgBox(rm.GetString("M1010") & vbCr & rm.GetString("M1085"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
			txtKarte.Focus()
			Exit Function
		Else
			objDB.Patient.CloseReader()
		End If
		
		If lblID.Text = "" Then Exit Function
		stPatient.ID = CLng(lblID.Text)
		stPatient.FolderID = CLng(lblFolder.Text.Trim)
		stPatient.KarteNO = txtKarte.Text.Trim
		stPatient.LastName = txtName2.Text.Trim
		stPatient.FirstName = txtName1.Text.Trim
		stPatient.Address = txtAddress.Text.Trim
		stPatient.Phone = txtPhone.Text.Trim
		stPatient.Email = txtEmail.Text.Trim
        stPatient.Sex = cmbSex.SelectedIndex
		stPatient.Birthday = dtpBirth.Value
		' Height and weight are set only when typed, so an empty box leaves the structure's
		' default value.
		If Not txtHeight.Text.Trim = "" Then
			stPatient.Height = txtHeight.Text
		End If
		If Not txtWeight.Text.Trim = "" Then
			stPatient.Weight = txtWeight.Text
		End If
		stPatient.Insurance = txtInsurance.Text.Trim
		stPatient.Doctor = txtPhysician.Text.Trim
		stPatient.Medications = txtMedicine.Text.Trim
		stPatient.Comments1 = txtComment1.Text.Trim
		stPatient.Comments2 = txtComment2.Text.Trim
		
		' Each history group maps its first button to 1, its second to 2 and its third to 0.
		If rdBtn11.Checked Then
			stPatient.Pastillnesses1 = 1
		End If
		If rdBtn12.Checked Then
			stPatient.Pastillnesses1 = 2
		End If
		If rdBtn13.Checked Then stPatient.Pastillnesses1 = 0
		If rdBtn21.Checked Then stPatient.Pastillnesses2 = 1
		If rdBtn22.Checked Then stPatient.Pastillnesses2 = 2
		If rdBtn23.Checked Then stPatient.Pastillnesses2 = 0
		If rdBtn31.Checked Then stPatient.Pastillnesses3 = 1
		If rdBtn32.Checked Then stPatient.Pastillnesses3 = 2
		If rdBtn33.Checked Then stPatient.Pastillnesses3 = 0
		If rdBtn41.Checked Then stPatient.Pastillnesses4 = 1
		If rdBtn42.Checked Then stPatient.Pastillnesses4 = 2
		If rdBtn43.Checked Then stPatient.Pastillnesses4 = 0
		' An empty mode text saves 0; otherwise the value comes from cmbID, kept on the same index
		' by cmbMeasMode_SelectedIndexChanged.
		stPatient.MeasMode = IIf(cmbMeasMode.Text = "", 0, cmbID.Text)
		stPatient.Exclude = True
		
		If objDB.Patient.UpdateRecord(stPatient, sStatus) = False Then
			MsgBox(sStatus, MsgBoxStyle.Critical, rm.GetString("C4"))
			Exit Function
		End If
		
		bRet = True
		
		EntryData = bRet
		
	End Function
	
	''' <summary>
	''' Checks run in a fixed order and stop at the first failure, each with its own message and
	''' focus: empty KarteNo, KarteNo equal to TEMP, empty txtName2, empty txtName1, non-numeric
	''' height, non-numeric weight, height of 1000 or more, weight of 1000 or more. Returns True
	''' only when all pass.
	''' </summary>
	Private Function ChkInputData() As Boolean
		
		'***********************************************************************
		'機能：　入力されたデータをチェックする
		'戻り値：TRUE:成功、FALSE:失敗
		'***********************************************************************
		
		Dim bRet As Boolean
		' Declared as Object so any failing control can be stored; the obj.focus() calls below are
		' late-bound, which Option Strict Off permits.
		Dim obj As Object
		
		bRet = False
        '未入力をチェックする
        If txtKarte.Text.Trim = "" Then
            obj = txtKarte
        Else
            'カルテＮＯは"TEMP"ではいけない
            If txtKarte.Text.Trim = "TEMP" Then
                ' TEMP would match the placeholder lookup in InsertTempNewRecord and the TEMP
                ' deletes on Load and Closed.
                obj = txtKarte
                GoTo ChkInputDataError
            Else
                '氏名・カナ
                If txtName2.Text.Trim = "" Then
                    obj = txtName2
                ElseIf txtName1.Text.Trim = "" Then
                    obj = txtName1
                Else
                    '身長/ｃｍ、体重/Ｋｇ 有効桁数をチェックする
                    If (txtHeight.Text.Trim <> "" And Not IsNumeric(txtHeight.Text)) Then
                        obj = txtHeight
                        ' Height and weight errors switch to tab page 1 before focusing the box;
                        ' lnPageNo is set too, so Next and Prev continue from that page.
                        lnPageNo = 1
                        ChgTabPage(lnPageNo)
                        GoTo ChkInputDataedown
                    End If
                    If (txtWeight.Text.Trim <> "" And Not IsNumeric(txtWeight.Text)) Then
                        obj = txtWeight
                        lnPageNo = 1
                        ChgTabPage(lnPageNo)
                        GoTo ChkInputDatawigNG
                    End If

                    '有効桁数をチェックする
                    If (txtHeight.Text.Trim <> "" And Val(txtHeight.Text) >= CDbl(1000)) Then
                        obj = txtHeight
                        lnPageNo = 1
                        ChgTabPage(lnPageNo)
                        GoTo ChkInputDatavalueNG
                    End If
                    If (txtWeight.Text.Trim <> "" And Val(txtWeight.Text) >= CDbl(1000)) Then
                        obj = txtWeight
                        lnPageNo = 1
                        ChgTabPage(lnPageNo)
                        GoTo ChkInputDatavalueNG
                    End If
                    bRet = True
                    GoTo ChkInputDataEnd
                End If
            End If
        End If
        '必須項目を入力してください。
        MsgBox(rm.GetString("M1063"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
        ' Reached only for the empty-field failures; obj holds the first empty box found.
        obj.focus()

        GoTo ChkInputDataEnd

ChkInputDataError:
        '過去登録済
        MsgBox(rm.GetString("M1006"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
        obj.focus()
        GoTo ChkInputDataEnd
ChkInputDatavalueNG:
        'Height/ｃｍ有効桁数はﾏｲﾅｽ:3/プラス:3
        MsgBox(rm.GetString("M1060"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
        obj.focus()
        GoTo ChkInputDataEnd
ChkInputDataedown:
        '身長/ｃｍ有効桁数はｾﾞﾛより高い
        MsgBox(rm.GetString("M1039"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
        obj.focus()
        GoTo ChkInputDataEnd

ChkInputDatawigNG:
        'Weight/ｋｇ有効桁数はﾏｲﾅｽ:3/プラス:3

        MsgBox(rm.GetString("M1046"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
        obj.focus()
        GoTo ChkInputDataEnd


ChkInputDataEnd:

        ChkInputData = bRet

        Exit Function

	End Function
	
	''' <summary>
	''' Finishes a label edit started by MenuItem1 (new folder, bRenFolder False) or MenuItem3
	''' (rename, bRenFolder True). It reads the edited folder's ParentID, rejects a missing, blank
	''' or over-50-character label, works out the parent ID, then updates or inserts the folder row.
	''' </summary>
	Private Sub trvGroup_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles trvGroup.AfterLabelEdit
		
		'***********************************************************************
		'機能：　Treeview　ラベル編集 （グループ名称を変更する）
		'戻り値：なし
		'***********************************************************************
        Dim stNode() As String
        Dim lnID As Long
		
		Dim bRet As Boolean
		Dim stTreeTag() As String
		Dim sStatus As String
        Dim lnParentID As Long = -1
        bRet = True


        ' Nothing means the edit ended without a change, so a rename saves nothing.
        If e.Label Is Nothing AndAlso bRenFolder Then Exit Sub



        ' For a new node the tag is "Folder:-1", no row matches, and lnParentID keeps its starting
        ' value -1.
        stNode = Split(CStr(e.Node.Tag), ":")
        If objDB.Folder.CreateRecordSet("WHERE ID = " & stNode(1), sStatus) = False Then
            MsgBox(sStatus, MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Sub
        Else
            Do Until objDB.Folder.Read = False
            lnParentID = objDB.Folder.ParentID
            Loop
            objDB.Folder.CloseReader()
        End If



		' Reached with no label only for a new folder; the node is discarded and nothing is
		' written.
		If e.Label Is Nothing Then
			MsgBox(rm.GetString("M1020"), MsgBoxStyle.Information, rm.GetString("C2"))
			e.Node.Remove()
			Exit Sub
		End If
		
		' TrimEnd drops trailing white space, so a label of only spaces counts as blank and the
		' node is removed without a database call.
		If e.Label.ToLower.TrimEnd = "" Then
			e.Node.EndEdit(False)
			trvGroup.LabelEdit = False
			MsgBox(rm.GetString("M1020"), MsgBoxStyle.Information, rm.GetString("C2"))
			e.Node.Remove()
			Exit Sub
		End If
		
		' Over 50 characters: the edit is cancelled and restarted on the same node so the user can
		' shorten the name; bRenFolder is unchanged, so the retry keeps its insert or rename
		' meaning.
		If e.Label.ToCharArray.Length > 50 Then
			e.CancelEdit = True
			MsgBox(rm.GetString("M1018"), MsgBoxStyle.Information, rm.GetString("C2"))
			
			trvGroup.SelectedNode = e.Node
			trvGroup.LabelEdit = True
			trvGroup.SelectedNode.BeginEdit()
			
            Exit Sub
        Else
            e.Node.EndEdit(False)
            trvGroup.LabelEdit = False
        End If
		
        ' ParentID 0 means the edited folder is the root, which has no parent node, so 0 is kept
        ' as its parent; otherwise the parent ID comes from the parent node's tag, e.g. a node
        ' under "Folder:5" gets parent 5.
        If lnParentID = 0 Then
            ' Three slots are made so index 1 holds the parent ID, as it would in a split tag.
            ReDim stNode(2)
            stNode(1) = CStr(lnParentID)
        Else
            stNode = Split(CStr(e.Node.Parent.Tag), ":")
            lnParentID = CLng(stNode(1))

        End If

        Select Case bRenFolder

            Case True
                stTreeTag = Split(CStr(e.Node.Tag), ":")
                lnID = CLng(stTreeTag(1))

                ' stNode(1) passes the parent ID unchanged, so a rename keeps the folder under the
                ' same parent.
                If objDB.Folder.UpdateRecord(stTreeTag(1), stNode(1), e.Label, sStatus) = False Then
					MsgBox(sStatus, MsgBoxStyle.Critical, rm.GetString("C4"))
					Exit Sub
				End If


			Case False
                stNode = Split(CStr(e.Node.Parent.Tag), ":")
                lnParentID = CLng(stNode(1))

                ' The parent is read again from the parent node's tag, since a new folder is
                ' always added under an existing node.
                If objDB.Folder.InsertRecord(lnParentID, e.Label, 0, sStatus) = False Then
                    MsgBox(sStatus, MsgBoxStyle.Critical, rm.GetString("C4"))
                    Exit Sub
                End If

                ' The new folder's ID is read back by name, ordered by ID, keeping the last row
                ' returned; this relies on the newest row having the highest ID.
                If objDB.Folder.CreateRecordSet("WHERE Name = '" & e.Label.Replace("'", "''") & "' ORDER BY ID", sStatus) = False Then
                    MsgBox(sStatus, MsgBoxStyle.Critical, rm.GetString("C4"))
                    Exit Sub
                Else
                    Do Until objDB.Folder.Read = False
                        lnID = objDB.Folder.ID
                    Loop
                    objDB.Folder.CloseReader()
                End If


                ' The stored ID replaces the -1 placeholder, so later delete, rename and child
                ' inserts refer to the real row.
                e.Node.Tag = "Folder:" & Format(lnID, "")
                trvGroup.SelectedNode = e.Node


        End Select

    End Sub
	
	''' <summary>
	''' Runs for any mouse button; a click on empty space sets tndTemp to Nothing, so the folder
	''' commands then do nothing.
	''' </summary>
	Private Sub trvGroup_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trvGroup.MouseDown
		
		'***********************************************************************
		'機能：　トレービューの右クリックイベント
		'戻り値：なし
		'***********************************************************************
		
		tndTemp = trvGroup.GetNodeAt(e.X, e.Y)

    End Sub
End Class
