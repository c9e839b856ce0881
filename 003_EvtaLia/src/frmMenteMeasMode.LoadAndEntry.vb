' Maintains measurement modes: each is a named header record with up to six detail rows, and each
' row holds a start time and an interval. On load, GetDataM reads all headers into tDataM,
' DspDataM lists them in vasMain, and DspDataS fills the six hour/minute/interval combo rows for
' the chosen mode. Clicking a grid row calls DspDataS again. The entry button runs ChkInputData,
' then ExistsMain decides between InsertData and UpdateData. After any write, the grid and the
' detail rows are reloaded. The handlers share the form-level arrays tDataM and tDataS, and the
' hidden txtID holds the ID of the mode on screen.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ControlDB.ClsConst

Partial Public Class frmMenteMeasMode
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード"
	'Windows フォーム デザイナで必要です。
#End Region

	''' <summary>
	''' Message 274 is the Windows WM_SYSCOMMAND message and 61536 is SC_CLOSE. When the user
	''' cancels the confirmation, returning before MyBase.WndProc swallows the close request, so the
	''' form stays open.
	''' </summary>
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		If m.Msg = 274 And m.WParam.ToInt32 = 61536 Then
			If MsgBox(rm.GetString("M1033"), MsgBoxStyle.OKCancel + MsgBoxStyle.Question, rm.GetString("C1")) = MsgBoxResult.Cancel Then
				Exit Sub
			End If
		End If
		MyBase.WndProc(m)
	End Sub
	
	Private Sub frmMenteMeasMode_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		With vasMain
			.ActiveSheet.Columns(0).Label = RM.GetString("L2103") ' 測定モード名
		End With
		
		' The first mode in ID order is shown on load. This relies on GetDataM leaving tDataM as
		' Nothing when there are no headers.
		If GetDataM(tDataM) = True Then
			Call DspDataM(tDataM)
			If Not tDataM Is Nothing Then
				Call DspDataS(tDataM(0).ModeName, CStr(tDataM(0).ID))
			End If
		End If
		
		' Below authority 20 the form is view-only: the detail group and the entry and delete
		' buttons are disabled, but grid browsing still works.
		If Authority < 20 Then
			grpBoxSub.Enabled = False
			btnEntry.Enabled = False
			btnDelete.Enabled = False
		End If
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub frmMenteMeasMode_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
		' Clears the shared form reference, so code that checks it for Nothing knows the form is
		' gone.
		fmMenteMeasMode = Nothing
	End Sub
	
	Private Sub btnDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDelete.Click
		If MsgBox(RM.GetString("M1036"), MsgBoxStyle.OKCancel + MsgBoxStyle.Question, RM.GetString("C1")) = MsgBoxResult.Cancel Then Exit Sub
		
		' 測定モードが指定されていない場合
		If txtName.Text.Trim = "" Then
			MsgBox(RM.GetString("M1067"), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, RM.GetString("C2"))
			Exit Sub
		End If
		
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		' データ削除
		If DeleteData(txtID.Text.Trim()) = True Then
			Call ClearTxtBox()
			Call ClearSpread()
			If GetDataM(tDataM) = True Then
				Call DspDataM(tDataM)
			End If
		End If
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub btnExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnExit.Click
		Me.Close()
	End Sub
	
	Private Sub txtHH1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
		Call ChkKeyPressInt(eventArgs)
	End Sub
	
	Private Sub btnEntry_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnEntry.Click
		Dim lMeasModeID As Long
		Dim sMeasModeID As String
		
		' 確認メッセージ
		If MsgBox(RM.GetString("M1048"), MsgBoxStyle.OKCancel + MsgBoxStyle.Question, RM.GetString("C1")) = MsgBoxResult.Cancel Then Exit Sub
		
		' 入力チェック
		If ChkInputData() = False Then Exit Sub
		
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		' 既存チェック（メイン）
		If ExistsMain(txtName.Text, lMeasModeID) = True Then
			' 共通データ登録
			If lMeasModeID = 0 Then
				'新規データの場合
				Call InsertData()
			Else
				'データ更新
				If UpdateData() = False Then
					Me.Cursor = System.Windows.Forms.Cursors.Default
					Exit Sub
				End If
			End If
			If GetDataM(tDataM) = True Then
				Call DspDataM(tDataM)
			End If
			' Re-reads the header by name so that DspDataS can show the rows as stored, sorted by
			' start time. Doubling single quotes keeps a name such as O'Hara inside the SQL
			' literal as 'O''Hara'. sMeasModeID only receives the error message here.
			If objDB.MeasModeMain.GetData("WHERE " & "ModeName" & " = '" & txtName.Text.Trim().Replace("'", "''") & "'", tDataM, sMeasModeID) = False Then
				MsgBox(sMeasModeID, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, RM.GetString("C4"))
			Else
				If Not IsNothing(tDataM) Then
					Call DspDataS(txtName.Text, CStr(tDataM(0).ID))
				End If
			End If
		End If
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	
	' データ（新規）
	Private Function InsertData() As Boolean
		InsertData = False
		Dim sMeasModeID, sMsg As String
		' ヘッダー部登録
		If objDB.MeasModeMain.InsertRecord(txtName.Text.Trim, sMsg) = False Then
			MsgBox(sMsg, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, RM.GetString("C4"))
			Exit Function
		End If
		' The new header's ID is recovered by querying on the name just inserted. If several
		' headers share the name, the loop keeps the ID of the last one read.
		If objDB.MeasModeMain.CreateRecordSet("WHERE " & "ModeName" & " = '" & txtName.Text.Trim().Replace("'", "''") & "'", sMsg) = False Then
			MsgBox(sMsg, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, RM.GetString("C4"))
			Exit Function
		End If
		Do While objDB.MeasModeMain.Read = True
			sMeasModeID = CStr(objDB.MeasModeMain.ID)
		Loop 
		objDB.MeasModeMain.CloseReader()
		
		' Sub部に既存データが存在する場合、削除
		If objDB.MeasModeSub.DeleteRecord(sMeasModeID.ToString, sMsg) = False Then
			MsgBox(sMsg, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, RM.GetString("C4"))
			Exit Function
		End If
		
		' 明細部登録
		If InsertDataSub(CLng(sMeasModeID), cmbHH1, cmbMM1, cmbInterval1) = False Then Exit Function
		If InsertDataSub(CLng(sMeasModeID), cmbHH2, cmbMM2, cmbInterval2) = False Then Exit Function
		If InsertDataSub(CLng(sMeasModeID), cmbHH3, cmbMM3, cmbInterval3) = False Then Exit Function
		If InsertDataSub(CLng(sMeasModeID), cmbHH4, cmbMM4, cmbInterval4) = False Then Exit Function
		If InsertDataSub(CLng(sMeasModeID), cmbHH5, cmbMM5, cmbInterval5) = False Then Exit Function
		If InsertDataSub(CLng(sMeasModeID), cmbHH6, cmbMM6, cmbInterval6) = False Then Exit Function
		InsertData = True
	End Function
	
	' データ（新規）
	Private Function InsertDataSub(ByVal ID As Long, ByVal cmbHH As System.Windows.Forms.ComboBox, ByVal cmbMM As System.Windows.Forms.ComboBox, ByVal cmbInterval As System.Windows.Forms.ComboBox) As Boolean
		InsertDataSub = False
		Dim sMsg As String
		' A row with both hour and minute blank counts as unused and is skipped as a success.
		' ChkTime has already rejected rows where only one of the two is filled.
		If cmbHH.Text.Trim = "" And cmbMM.Text.Trim = "" Then Return True
		' Builds a clock string for CDate, for example hour 08 and minute 30 give "08:30:00". The
		' interval comes from VB.Val of the selected item, so "15" becomes 15.
		Dim sStartTime As String = cmbHH.Text.Trim & ":" & cmbMM.Text.Trim & ":00"
		' 明細部登録
		If objDB.MeasModeSub.InsertRecord(ID, CDate(sStartTime), CInt(VB.Val(cmbInterval.SelectedItem)), sMsg) = False Then
			MsgBox(sMsg, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, RM.GetString("C4"))
			Exit Function
		End If
		InsertDataSub = True
	End Function
	
	' データ（更新）
	Private Function UpdateData() As Boolean
		UpdateData = False
		Dim sMsg As String
		Dim lMeasMode As Long
		
		' With no ID loaded, nothing is written: the user is asked to select the mode and False is returned.
		If txtID.Text <> "" Then
			lMeasMode = CLng(VB.Val(txtID.Text))
			
			' 明細データ削除
			If objDB.MeasModeSub.DeleteRecord(txtID.Text.Trim, sMsg) = False Then
				MsgBox(sMsg, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, RM.GetString("C4"))
				Exit Function
			End If
			If InsertDataSub(lMeasMode, cmbHH1, cmbMM1, cmbInterval1) = False Then Exit Function
			If InsertDataSub(lMeasMode, cmbHH2, cmbMM2, cmbInterval2) = False Then Exit Function
			If InsertDataSub(lMeasMode, cmbHH3, cmbMM3, cmbInterval3) = False Then Exit Function
			If InsertDataSub(lMeasMode, cmbHH4, cmbMM4, cmbInterval4) = False Then Exit Function
			If InsertDataSub(lMeasMode, cmbHH5, cmbMM5, cmbInterval5) = False Then Exit Function
			If InsertDataSub(lMeasMode, cmbHH6, cmbMM6, cmbInterval6) = False Then Exit Function
			UpdateData = True
		Else
			MsgBox(RM.GetString("M1067"), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, RM.GetString("C2"))
		End If
	End Function
	
	''' <summary>
	''' Counts the headers whose ModeName equals sName once trimmed, returning the count through
	''' lnCnt. False means only that the query failed, in which case btnEntry writes nothing.
	''' </summary>
	Private Function ExistsMain(ByVal sName As String, ByRef lnCnt As Long) As Boolean
		ExistsMain = False
		
		Dim sWk As String
		Dim sSQL As String
		lnCnt = 0
		
		sSQL = "WHERE " & "ModeName" & " = '" & sName.Trim().Replace("'", "''") & "'"
		If objDB.MeasModeMain.CreateRecordSet(sSQL, sWk) = False Then
			MsgBox(sWk, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, RM.GetString("C4"))
			Exit Function
		End If
		Do While objDB.MeasModeMain.Read = True
			lnCnt = lnCnt + 1
		Loop 
		
		objDB.MeasModeMain.CloseReader()
		ExistsMain = True
	End Function
	
	' 入力チェック
	Private Function ChkInputData() As Boolean
		ChkInputData = False
		
		' 測定モードが入力されていない
		If txtName.Text.Trim = "" Then
			MsgBox(RM.GetString("M1067"), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, RM.GetString("C2"))
			txtName.Focus()
			Exit Function
		End If
		
		' 測定時刻が1つも入力されていない
		If cmbHH1.Text.Trim = "" And cmbMM1.Text.Trim = "" And cmbHH2.Text.Trim = "" And cmbMM2.Text.Trim = "" And cmbHH3.Text.Trim = "" And cmbMM3.Text.Trim = "" And cmbHH4.Text.Trim = "" And cmbMM4.Text.Trim = "" And cmbHH5.Text.Trim = "" And cmbMM5.Text.Trim = "" And cmbHH6.Text.Trim = "" And cmbMM6.Text.Trim = "" Then
			MsgBox(RM.GetString("M1035"), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, RM.GetString("C2"))
			Me.cmbHH1.Focus()
			Exit Function
		End If
		
		' 時刻（1段目） チェック
		If ChkTime(cmbHH1, cmbMM1, cmbInterval1) = False Then Exit Function
		
		' 時刻（2段目） チェック
		If ChkTime(cmbHH2, cmbMM2, cmbInterval2) = False Then Exit Function
		
		' 時刻（3段目） チェック
		If ChkTime(cmbHH3, cmbMM3, cmbInterval3) = False Then Exit Function
		
		' 時刻（4段目） チェック
		If ChkTime(cmbHH4, cmbMM4, cmbInterval4) = False Then Exit Function
		
		' 時刻（5段目） チェック
		If ChkTime(cmbHH5, cmbMM5, cmbInterval5) = False Then Exit Function
		
		' 時刻（6段目） チェック
		If ChkTime(cmbHH6, cmbMM6, cmbInterval6) = False Then Exit Function
		
		ChkInputData = True
	End Function
	
	' 時刻 チェック
	Private Function ChkTime(ByVal cmbHH As System.Windows.Forms.ComboBox, ByVal cmbMM As System.Windows.Forms.ComboBox, ByVal cmbInterval As System.Windows.Forms.ComboBox) As Boolean
		ChkTime = False
		
		' A row whose hour, minute and interval are all empty is valid and is ignored on save.
		If cmbHH.Text.Trim = "" And cmbMM.Text.Trim = "" And cmbInterval.SelectedItem = "" Then
			Return True
		End If
		
		'分が入力されてない場合
		If cmbHH.Text.Trim <> "" And cmbMM.Text.Trim = "" Then
			MsgBox(RM.GetString("M1053"), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, RM.GetString("C2"))
			cmbMM.Focus()
			Exit Function
		End If
		'時が入力されてない場合
		If cmbHH.Text.Trim = "" And cmbMM.Text.Trim <> "" Then
			MsgBox(RM.GetString("M1053"), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, RM.GetString("C2"))
			cmbHH.Focus()
			Exit Function
		End If
		' 時刻間隔時間が入力されていない
		If cmbInterval.SelectedItem = "" Or VB.Val(cmbInterval.SelectedItem) = 0 Then
			MsgBox(RM.GetString("M1053"), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, RM.GetString("C2"))
			cmbInterval.Focus()
			Exit Function
		End If
		
		ChkTime = True
		
	End Function
	
	Private Function GetDataM(ByRef tDataM() As ControlDB.clsMeasModeMain.tMeasModeMain) As Boolean
		GetDataM = False
		
		' Reset first, so after a failed or empty query the caller sees Nothing rather than the
		' previous list.
		tDataM = Nothing
		
		Dim sMsg As String
		
		If objDB.MeasModeMain.GetData("ORDER BY ID", tDataM, sMsg) = False Then
			MsgBox(sMsg, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, RM.GetString("C4"))
			Exit Function
		End If
		
		GetDataM = True
	End Function
	
	''' <summary>
	''' Writes each header into grid row i, with the name in column 0 and the ID in column 1;
	''' vasMain_CellClick reads those same columns. The layout is suspended while the rows are
	''' written. Returns True only when there was something to show.
	''' </summary>
	Private Function DspDataM(ByVal tDataM() As ControlDB.clsMeasModeMain.tMeasModeMain) As Boolean
		DspDataM = False
		
		' スプレッドクリア
		Call ClearSpread()
		
		' 明細表示
		If Not tDataM Is Nothing Then
			With vasMain
				Dim i As Long
				.SuspendLayout()
				For i = 0 To UBound(tDataM)
					.ActiveSheet.SetText(i, 0, tDataM(i).ModeName)
					.ActiveSheet.SetText(i, 1, CStr(tDataM(i).ID))
				Next 
				.ResumeLayout()
			End With
			DspDataM = True
		End If
		
	End Function
	
	'========================================================================
	'処理概要　　テキストボックスの内容を消去する
	'引数　　　　なし
	'戻り値　　　True  - 成功
	'========================================================================
	Private Function ClearTxtBox() As Boolean
		ClearTxtBox = False
		
		txtName.Text = ""
		cmbHH1.SelectedIndex = -1
		cmbMM1.SelectedIndex = -1
		cmbHH2.SelectedIndex = -1
		cmbMM2.SelectedIndex = -1
		cmbHH3.SelectedIndex = -1
		cmbMM3.SelectedIndex = -1
		cmbHH4.SelectedIndex = -1
		cmbMM4.SelectedIndex = -1
		cmbHH5.SelectedIndex = -1
		cmbMM5.SelectedIndex = -1
		cmbHH6.SelectedIndex = -1
		cmbMM6.SelectedIndex = -1
		cmbInterval1.SelectedIndex = 0
		cmbInterval2.SelectedIndex = 0
		cmbInterval3.SelectedIndex = 0
		cmbInterval4.SelectedIndex = 0
		cmbInterval5.SelectedIndex = 0
		cmbInterval6.SelectedIndex = 0
		ClearTxtBox = True
	End Function
	
	''' <summary>
	''' Removes the header record with the given ID. Any failure message from the data layer is
	''' shown to the user.
	''' </summary>
	Private Function DeleteData(ByVal sID As String) As Boolean
		DeleteData = False
		
		Dim sMsg As String
		
		' 削除
		If objDB.MeasModeMain.DeleteRecord(sID, sMsg) = False Then
			MsgBox(sMsg, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, RM.GetString("C4"))
			Exit Function
		End If
		DeleteData = True
	End Function
	
	' データを表示する
	Private Function DspDataS(ByVal sName As String, ByVal sID As String) As Boolean
		DspDataS = False
		Dim i As Long
		
		' テキストボックスをクリア
		Call ClearTxtBox()
		
		Dim sMsg As String
		If sName = "" Or sID = "" Then Exit Function
		
		'時刻順に並び変え
		If objDB.MeasModeSub.GetData("WHERE " & "ID" & " = " & sID & " ORDER BY " & "TimeStart", tDataS, sMsg) = False Then
			MsgBox(sMsg, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, RM.GetString("C4"))
			Exit Function
		End If
		
		' txtID and txtName are filled only when the mode has detail rows. A mode with no details
		' leaves them blank, as ClearTxtBox left them.
		If Not tDataS Is Nothing Then
			txtID.Text = sID
			txtName.Text = sName
			For i = 0 To UBound(tDataS)
				Select Case i
					Case 0
						' FindString selects the first item that begins with the formatted text,
						' for example "08" for 08:30. It returns -1 when nothing matches, which
						' leaves the box empty.
						cmbHH1.SelectedIndex = cmbHH1.FindString(VB.Format(tDataS(i).TimeStart, "HH"))
						cmbMM1.SelectedIndex = cmbMM1.FindString(VB.Format(tDataS(i).TimeStart, "mm"))
						cmbInterval1.SelectedIndex = cmbInterval1.FindString(VB.Format(tDataS(i).TimeInterval))
					Case 1
						cmbHH2.SelectedIndex = cmbHH2.FindString(VB.Format(tDataS(i).TimeStart, "HH"))
						cmbMM2.SelectedIndex = cmbMM2.FindString(VB.Format(tDataS(i).TimeStart, "mm"))
						cmbInterval2.SelectedIndex = cmbInterval2.FindString(VB.Format(tDataS(i).TimeInterval))
					Case 2
						cmbHH3.SelectedIndex = cmbHH3.FindString(VB.Format(tDataS(i).TimeStart, "HH"))
						cmbMM3.SelectedIndex = cmbMM3.FindString(VB.Format(tDataS(i).TimeStart, "mm"))
						cmbInterval3.SelectedIndex = cmbInterval3.FindString(VB.Format(tDataS(i).TimeInterval))
					Case 3
						cmbHH4.SelectedIndex = cmbHH4.FindString(VB.Format(tDataS(i).TimeStart, "HH"))
						cmbMM4.SelectedIndex = cmbMM4.FindString(VB.Format(tDataS(i).TimeStart, "mm"))
						cmbInterval4.SelectedIndex = cmbInterval4.FindString(VB.Format(tDataS(i).TimeInterval))
					Case 4
						cmbHH5.SelectedIndex = cmbHH5.FindString(VB.Format(tDataS(i).TimeStart, "HH"))
						cmbMM5.SelectedIndex = cmbMM5.FindString(VB.Format(tDataS(i).TimeStart, "mm"))
						cmbInterval5.SelectedIndex = cmbInterval5.FindString(VB.Format(tDataS(i).TimeInterval))
					Case 5
						cmbHH6.SelectedIndex = cmbHH6.FindString(VB.Format(tDataS(i).TimeStart, "HH"))
						cmbMM6.SelectedIndex = cmbMM6.FindString(VB.Format(tDataS(i).TimeStart, "mm"))
						cmbInterval6.SelectedIndex = cmbInterval6.FindString(VB.Format(tDataS(i).TimeInterval))
				End Select
			Next 
			DspDataS = True
		End If
		
	End Function
	
	Private Function ClearSpread() As Boolean
		ClearSpread = False
		With vasMain
			' Clears the whole active sheet, from cell 0,0 across its current row and column
			' counts, before the list is rewritten.
			.ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
		End With
		ClearSpread = True
	End Function
	
	Private Sub vasMain_CellClick(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.CellClickEventArgs) Handles vasMain.CellClick
		Dim sName, sID As String
		With vasMain
			' The name in column 0 decides the action. An empty cell, for example a click below
			' the last listed mode, only clears the inputs.
			sName = .ActiveSheet.GetText(eventArgs.Row, 0)
			If sName = "" Then
				' テキストボックスをクリア
				Call ClearTxtBox()
				Exit Sub
			End If
			sID = .ActiveSheet.GetText(eventArgs.Row, 1)
			Call DspDataS(sName, sID)
		End With
	End Sub
End Class
