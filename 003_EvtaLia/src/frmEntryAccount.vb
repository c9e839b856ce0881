''' <summary>
''' Maintains login accounts through a grid and an entry panel: the Load handler labels the grid,
''' loads every non-hidden account into tData and shows it. The insert, update and delete buttons
''' validate the panel, check existence with ChkUser, write through objDB.LoginUser, then reload
''' with GetData followed by DspData. tData is shared state: DspData writes its rows to the grid in
''' the same order, so CellClick can use a grid row index to fetch the real password from tData
''' while the grid shows only asterisks. Authority levels 10, 20 and 30 travel between the radio
''' buttons, the stored value and grid column 3.
''' </summary>
Public Class frmEntryAccount

	''' <summary>
	''' Starts with one empty element; GetData replaces it by reference with the fetched rows, and
	''' CellClick indexes it by grid row.
	''' </summary>
	Private tData(0) As ControlDB.clsLoginUser.tLoginUser

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	' ************************************************************************************************
	'	機能		：	WndProc関数のオーバーライド
	'	返り値		：	なし
	'	機能説明	：	フォームのコントロールボックスのクローズボタン押下時に確認する
	' ************************************************************************************************
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

		' クローズ処理
		If m.Msg = &H112 And m.WParam.ToInt32 = &HF060 Then
			' &H112 is WM_SYSCOMMAND and &HF060 is SC_CLOSE, so only a system-menu or title-bar
			' close reaches this prompt; btnClose calls Me.Close directly and is not asked.
			If MsgBox(rm.GetString("M1033"), MsgBoxStyle.OKCancel Or MsgBoxStyle.Question, rm.GetString("C1")) = MsgBoxResult.Cancel Then
				' Returning without calling the base handler swallows the message, so the form
				' stays open.
				Return
			End If
		End If

		MyBase.WndProc(m)

	End Sub

	' ************************************************************************************************
	'	機能		：	Form_Loadイベント
	'	返り値		：	なし
	'	機能説明	：	フォームの初期化と変数の初期化
	' ************************************************************************************************
	Private Sub frmEntryAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

		'本文
		Me.Cursor = Cursors.WaitCursor
		' Columns 0 to 2 get their headers here; column 3 is filled by DspData with the raw
		' authority number.
		With vasAccount
			With .ActiveSheet.Columns(0)
				.Label = rm.GetString("L2100")		'アカウント名
			End With

			With .ActiveSheet.Columns(1)
				.Label = rm.GetString("L2101")		'パスワード
			End With

			With .ActiveSheet.Columns(2)
				.Label = rm.GetString("L2102")		'権限
			End With

		End With

		' DB からのデータ取得
		If GetData(tData) Then	' True - データがある
			' When no rows come back DspData is skipped, leaving the grid as it was.
			DspData(tData)
		End If

		With vasAccount
			' Only level 30 or above may edit; below it the panel is disabled and every filled
			' password cell is overwritten with asterisks.
			If Authority >= 30 Then
				grpBoxMain.Enabled = True
			Else
				grpBoxMain.Enabled = False
				.SuspendLayout()
				For idx As Long = 0 To .ActiveSheet.RowCount - 1
					' DspData fills rows from the top, so the first blank password cell marks the
					' end of the data.
					If .ActiveSheet.GetText(idx, 1) = "" Then Exit For
					.ActiveSheet.SetText(idx, 1, "**********")
				Next idx
				.ResumeLayout()
			End If
		End With

		Me.Cursor = Cursors.Default

	End Sub

	' ************************************************************************************************
	'	機能		：	Form_Closedイベント
	'	返り値		：	なし
	'	機能説明	：	フォームの解放
	' ************************************************************************************************
	Private Sub frmEntryAccount_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

		' Drops the reference held in fmEntryAccount once the form has closed.
		fmEntryAccount = Nothing

	End Sub

	' ************************************************************************************************
	'	機能		：	btnInsert_Clickイベント
	'	返り値		：	なし
	'	機能説明	：	レコードの追加
	' ************************************************************************************************
	Private Sub btnInsert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInsert.Click

		'本文
		If txtAccunt.Text.Trim.ToLower = "administrator" Then
			' The name is compared after trimming and lowercasing, so " Administrator " is refused
			' too, before any other check.
			MsgBox(rm.GetString("M1087"), MsgBoxStyle.Critical, rm.GetString("C2"))
			Exit Sub
		End If

		' 入力チェック
		If Not ChkInput() Then Exit Sub

		' ユーザーの存在チェック
		If ChkUser(txtAccunt.Text.Trim) Then
			MsgBox(rm.GetString("M1011"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
			Exit Sub
		End If
		' rdBtn3 gives 30, rdBtn1 gives 20 and rdBtn2 gives 10; with none checked the level stays
		' 0. These numbers match the bands DspData and CellClick use.
		Dim Accessrevel As Long
		If rdBtn3.Checked Then
			Accessrevel = 30
		End If
		If rdBtn2.Checked Then
			Accessrevel = 10
		End If
		If rdBtn1.Checked Then
			Accessrevel = 20
		End If

		' データの追加
		Dim strMsg As String
		' The account name is stored trimmed but the password exactly as typed, so spaces around a
		' password are kept.
		If Not objDB.LoginUser.InsertRecord(txtAccunt.Text.Trim, txtPassword1.Text, Accessrevel.ToString, strMsg) Then
			MsgBox(strMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
			Exit Sub
		End If

		' データの再取得
		Call GetData(tData)
		' Reloading after the write makes the grid and tData agree with the table again.
		Call DspData(tData)

	End Sub

	' ************************************************************************************************
	'	機能		：	btnUpdate_Clickイベント
	'	返り値		：	なし
	'	機能説明	：	レコードの更新
	' ************************************************************************************************
	Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

		'本文
		' 入力チェック
		If Not ChkInput() Then Exit Sub

		' ユーザーの存在チェック
		If Not ChkUser(txtAccunt.Text.Trim) Then
			' An update needs an existing account, the reverse of the insert check.
			MsgBox(rm.GetString("M1054"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
			Exit Sub
		End If
		Dim strMsg As String
		Dim AccessLevel As Long
		If rdBtn3.Checked Then
			AccessLevel = 30
		End If
		If rdBtn2.Checked Then
			AccessLevel = 10
		End If
		If rdBtn1.Checked Then
			AccessLevel = 20
		End If

		' データの更新
		If Not objDB.LoginUser.UpdateRecord(txtAccunt.Text.Trim, txtPassword1.Text, AccessLevel.ToString, strMsg, , , strMsg) Then
			MsgBox(strMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
			Exit Sub
		End If

		' データの再取得
		Call GetData(tData)
		Call DspData(tData)

	End Sub

	' ************************************************************************************************
	'	機能		：	btnDelete_Clickイベント
	'	返り値		：	なし
	'	機能説明	：	レコードの削除
	' ************************************************************************************************
	Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click

		'本文
		' 入力チェック
		If txtAccunt.Text.Trim = "" Then
			MsgBox(rm.GetString("M1003"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
			Exit Sub
		End If

		' ユーザーの存在チェック
		If Not ChkUser(txtAccunt.Text.Trim) Then
			MsgBox(rm.GetString("M1054"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
			Exit Sub
		End If

		' データの削除
		Dim strMsg As String
		If Not objDB.LoginUser.DeleteRecord(txtAccunt.Text.Trim, strMsg) Then
			MsgBox(strMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
			Exit Sub
		End If
		txtAccunt.Text = ""
		txtPassword1.Text = ""
		txtPassword2.Text = ""
		' After a delete the panel is reset to empty fields with rdBtn3, level 30, selected.
		rdBtn3.Checked = True

		' Vasの更新
		With vasAccount
			' The grid is cleared here because GetData returns False once the last visible account
			' is deleted, and DspData would then not run to clear it.
			.ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
		End With

		' データの再取得
		If GetData(tData) Then
			Call DspData(tData)
		End If

	End Sub

	' ************************************************************************************************
	'	機能		：	txtAccunt_Enterイベント
	'	返り値		：	なし
	'	機能説明	：	テキストボックスの内容を選択状態にする
	' ************************************************************************************************
	Private Sub txtAccunt_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccunt.Enter

		TextSelect(txtAccunt)

	End Sub

	' ************************************************************************************************
	'	機能		：	btnClose_Clickイベント
	'	返り値		：	なし
	'	機能説明	：	フォームをクローズする
	' ************************************************************************************************
	Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click

		Me.Close()

	End Sub

	' ************************************************************************************************
	'	機能		：	ChkUser関数
	'	返り値		：	テーブルにレコードが存在→True、　存在しない→False
	'	機能説明	：	ユーザーのレコードが存在するかのチェック
	' ************************************************************************************************
	Private Function ChkUser(ByVal sUserName As String) As Boolean

		'本文
		ChkUser = False
		Dim strMsg As String


		' Single quotes in the name are doubled before it goes between quotes in the WHERE clause,
		' so ab'c becomes ab''c.
		If Not objDB.LoginUser.CreateRecordSet("WHERE UserName = '" & Replace(sUserName, "'", "''") & "'", strMsg) Then
			MsgBox(strMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
			' On a query error the message is shown and the function returns False, so callers
			' treat the user as absent.
			Exit Function
		End If

		' Any row read means the user exists; after a successful query the reader is closed
		' whether or not a row was found.
		If objDB.LoginUser.Read() Then ChkUser = True
		objDB.LoginUser.CloseReader()

	End Function

	' ************************************************************************************************
	'	機能		：	GetData関数
	'	返り値		：	取得レコード数が０より大きい時は存在する(True)　レコードがない(False)
	'	機能説明	：	テーブルから全レコードを取得する
	' ************************************************************************************************
	Private Function GetData(ByRef tData() As ControlDB.clsLoginUser.tLoginUser) As Boolean

		'本文
		GetData = False
		Dim lCnt As Long
		Dim strMsg As String

		' Hidden accounts are filtered out and rows come ordered by ID, which fixes the row order
		' the grid and tData share.
		If Not objDB.LoginUser.GetData("WHERE Hide = FALSE ORDER BY ID", tData, lCnt, strMsg) Then
			MsgBox(strMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
			Exit Function
		End If

		' True only for a nonzero count; on a query error the message is shown and False is
		' returned.
		If lCnt <> 0 Then GetData = True

	End Function

	' ************************************************************************************************
	'	機能		：	DspData関数
	'	返り値		：	なし
	'	機能説明	：	取得したレコードをテーブルへ表示
	' ************************************************************************************************
	Private Function DspData(ByVal tData() As ControlDB.clsLoginUser.tLoginUser) As Boolean

		'本文
		DspData = False
		Dim lCnt As Long
		Dim lAuth As Integer
		With vasAccount
			' Layout is suspended while every cell is rewritten and resumed at the end.
			.SuspendLayout()

			' Vasの更新
			.ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)

			' Grid row i always holds tData(i), which CellClick relies on to look up the password.
			For lCnt = 0 To UBound(tData)
				.ActiveSheet.SetText(lCnt, 0, tData(lCnt).UserName)
				.ActiveSheet.SetText(lCnt, 1, "**********")		'パスワードは伏字で表示
				lAuth = tData(lCnt).Authority
				' Levels are banded: 25 shows the L2024 label, 35 the L2031 label, and a value
				' under 10 leaves column 2 blank.
				If lAuth >= 30 Then
					.ActiveSheet.SetText(lCnt, 2, rm.GetString("L2031"))
				ElseIf lAuth >= 20 Then
					.ActiveSheet.SetText(lCnt, 2, rm.GetString("L2024"))
				ElseIf lAuth >= 10 Then
					.ActiveSheet.SetText(lCnt, 2, rm.GetString("L2026"))
				End If
				' Column 3 keeps the raw number so CellClick can restore the radio button from it.
				.ActiveSheet.SetText(lCnt, 3, tData(lCnt).Authority.ToString)
			Next lCnt

			.ResumeLayout()

		End With

	End Function

	' ************************************************************************************************
	'	機能		：	ChkInput関数
	'	返り値		：	True - 入力項目ＯＫ、　False - NG
	'	機能説明	：	入力チェック（必要項目が入力されているかのチェック）
	' ************************************************************************************************
	Private Function ChkInput() As Boolean

		'本文
		ChkInput = False
		Dim obj
		' Checks run in order: account, password, confirmation, then match; the first failure
		' focuses that box and stops.
		If txtAccunt.Text.Trim = "" Then
			obj = txtAccunt
		ElseIf txtPassword1.Text = "" Then
			obj = txtPassword1
		ElseIf txtPassword2.Text = "" Then
			obj = txtPassword2
		ElseIf txtPassword1.Text <> txtPassword2.Text Then
			obj = txtPassword2
			' A mismatch gets its own message and focuses the confirmation box.
			MsgBox(rm.GetString("M1056"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
			obj.focus()
			Exit Function
		Else
			ChkInput = True
			Exit Function
		End If

		' Reached only when a field is empty; obj holds that box.
		MsgBox(rm.GetString("M1063"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
		obj.focus()

	End Function

	' ************************************************************************************************
	'	機能		：	vasAccount_CellClickイベント
	'	返り値		：	なし
	'	機能説明	：	セル内容をテキストボックスヘ表示
	' ************************************************************************************************
	Private Sub vasAccount_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles vasAccount.CellClick

		'本文
		Dim strFlg As String
		Dim lData As Double
		' A click on any empty cell, such as below the data, is ignored.
		With vasAccount

			' ブランクのチェック
			If .ActiveSheet.GetText(e.Row, e.Column) = "" Then
				Exit Sub
			End If

			txtAccunt.Text = .ActiveSheet.GetText(e.Row, 0)
			' パスワードはグリッドに伏字で表示しているので、取得したレコードから取る
			txtPassword1.Text = tData(e.Row).UserPassword
			txtPassword2.Text = tData(e.Row).UserPassword
			strFlg = .ActiveSheet.GetText(e.Row, 3)
			' Val turns the stored level text into a number, e.g. "20" gives 20 and selects
			' rdBtn1, the same band DspData used for its label.
			lData = Val(strFlg)
			If lData >= 30 Then
				rdBtn3.Checked = True
			ElseIf lData >= 20 Then
				rdBtn1.Checked = True
			ElseIf lData >= 10 Then
				rdBtn2.Checked = True
			End If

		End With

	End Sub

End Class
