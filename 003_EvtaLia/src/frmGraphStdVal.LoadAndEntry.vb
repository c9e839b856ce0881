' Shows the single stored graph standard-value record in combo boxes and text boxes, and saves it
' back when Entry is pressed. On load, the combo lists are filled from the BPLo, BPHi, DPLo, DPHi,
' DpTm and DpTmHome arrays. GetData then reads the record through objDB.GraphStdVal into the tData
' field, and DspData turns its stored positions into list selections. Entry checks the deep
' limits, counts the rows, and then inserts, updates, or deletes and re-inserts. InsertData and
' UpdateData copy the controls back into the same tData before calling the database layer.
Option Strict Off
Option Explicit On
Partial Public Class frmGraphStdVal
	Inherits System.Windows.Forms.Form


#Region "Windows フォーム デザイナで生成されたコード "

#End Region

    ''' <summary>
    ''' WM_SYSCOMMAND (&amp;H112) with SC_CLOSE (&amp;HF060) comes from the title-bar close button
    ''' or the system menu, so those close paths ask for confirmation first. Exiting without calling
    ''' the base handler drops the message and keeps the form open. btnExit calls Close directly,
    ''' which does not send this message and so shows no prompt.
    ''' </summary>
    Protected Overloads Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        If m.Msg = &H112 And m.WParam.ToInt32() = &HF060 Then
            If MsgBox(rm.GetString("M1033"), MsgBoxStyle.Question + MsgBoxStyle.OkCancel, rm.GetString("C1")) = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If

        ' Every message not cancelled above has to reach the base handler, or the form would stop
        ' painting and responding.
        MyBase.WndProc(m)

    End Sub

    ''' <summary>
    ''' The lists must be filled before DspData sets SelectedIndex, because selecting an index in an
    ''' empty list throws.
    ''' </summary>
    Private Sub frmGraphStdVal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Cursor = System.Windows.Forms.Cursors.WaitCursor

		grpBox5.Enabled = False
		grpBox6.Enabled = False

		'ｺﾝﾎﾞﾎﾞｯｸｽのｱｲﾃﾑ設定
		SetCmbItem()

		'ﾃﾞｰﾀの読込

        If GetData(tData) = True Then
            'ﾃﾞｰﾀを表示
            DspData(tData)
        End If


        ' Users with Authority below 20 can view the values but cannot save them.
        If modMain.Authority < 20 Then
            btnEntry.Enabled = False
        End If

        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Clears the fmGraphStdVal reference so that code testing it for Nothing sees this form as
    ''' closed.
    ''' </summary>
    Private Sub frmGraphStdVal_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        fmGraphStdVal = Nothing
    End Sub

    Private Sub btnEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEntry.Click
        If MsgBox(rm.GetString("M1048"), MsgBoxStyle.Question + MsgBoxStyle.OkCancel, rm.GetString("C1")) = MsgBoxResult.Cancel Then
            Exit Sub
        End If

        Dim lnCnt As Long
        'ｱﾗｰﾑのチェック
        Dim nCount1 As Integer
        Dim nCount2 As Integer

        ' Val reads the leading number of the item text, so the check compares the limit values
        ' rather than list positions. For example, a low of 5 and a high of 5 is rejected because
        ' the low must be strictly smaller.
        nCount1 = CInt(Val(cmbLo3.Text))
        nCount2 = CInt(Val(cmbHi3.Text))

        If nCount1 >= nCount2 Then
            MsgBox(rm.GetString("M1057"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, rm.GetString("C2"))
            cmbLo3.Focus()
            Exit Sub
        End If

        'ﾚｺｰﾄﾞｶｳﾝﾄ
        If RecordCount(lnCnt) = False Then
            'エラー
            Exit Sub
        End If
        ' The row count decides how to save. With 0 rows a record is inserted, with 1 it is
        ' updated, and with 2 or more the rows are deleted and one is inserted. The Boolean
        ' results are ignored because each helper already shows its own error box.
        Select Case lnCnt

            'ﾚｺｰﾄﾞがない場合
            Case 0
                Call InsertData()


                'ﾚｺｰﾄﾞがある場合
            Case 1
                '更新処理
                Call UpdateData()

            ' Insert runs only if the delete succeeded, so a failed delete leaves the existing
            ' rows untouched and adds nothing.
            Case Is >= 2
                '不正データ（となっているﾚｺｰﾄﾞを削除後登録・レアケース)
                'スピード登録
                If DeleteData() = True Then
                    Call InsertData()
                End If


        End Select


    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Each of the eight threshold text boxes sends its key events to the shared
    ''' modMain.ChkKeyPressInt filter.
    ''' </summary>
    Private Sub txtHpAIS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHpAIS.KeyPress
        modMain.ChkKeyPressInt(e)
    End Sub

    Private Sub txtHpAID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHpAID.KeyPress
        modMain.ChkKeyPressInt(e)
    End Sub
    Private Sub txtHpSIS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHpSIS.KeyPress
        modMain.ChkKeyPressInt(e)
    End Sub
    Private Sub txtHpSID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHpSID.KeyPress
        modMain.ChkKeyPressInt(e)
    End Sub
    Private Sub txtHoAIS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHoAIS.KeyPress
        modMain.ChkKeyPressInt(e)
    End Sub
    Private Sub txtHoAID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHoAID.KeyPress
        modMain.ChkKeyPressInt(e)
    End Sub
    Private Sub txtHoSIS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHoSIS.KeyPress
        modMain.ChkKeyPressInt(e)
    End Sub
    Private Sub txtHoSID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHoSID.KeyPress
        modMain.ChkKeyPressInt(e)
    End Sub

	'==================================================================
	'機能：コンボボックスのアイテム設定
	'
	'引数：なし
	'
	'戻値：True-更新成功, False-更新失敗
	'
	'備考：
	'==================================================================
	Private Function SetCmbItem() As Boolean
		' Always returns True, and Load ignores the result.
		SetCmbItem = False

		Dim I As Long

		'---BP下限値
		For I = 0 To UBound(BPLo)
			cmbLo1.Items.Add(Format(BPLo(I), "").PadLeft(3) & " mmHg/bpm")
		Next I

		'---BP上限値
		For I = 0 To UBound(BPHi)
			cmbHi1.Items.Add(Format(BPHi(I), "").PadLeft(3) & " mmHg/bpm")
		Next I

		'---Deep下限値
		For I = 0 To UBound(DPLo)
			cmbLo3.Items.Add(Format(DPLo(I), ""))
		Next I

		'---Deep上限値
		For I = 0 To UBound(DPHi)
			cmbHi3.Items.Add(Format(DPHi(I), ""))
		Next I

		'---deep上限達成状態継続時間
		For I = 0 To UBound(DpTm)
			cmbTm.Items.Add(Format(DpTm(I), "") & " hour")
		Next I

		'---deep上限達成状態継続時間
		For I = 0 To UBound(DpTmHome)
			' These items are added unchanged, and their index is stored 0-based in TmHiHome.
			cmbTmHome.Items.Add(DpTmHome(I))
		Next I

		SetCmbItem = True

	End Function

	'==================================================================
	'機能：データを取得する
	'
	'引数：tData
	'
	'戻値：True-更新成功, False-更新失敗
	'
	'備考：
	'==================================================================
	Private Function GetData(ByRef tData As ControlDB.clsGraphStdVal.tGraphStdVal) As Boolean
		GetData = False

		Dim lngCount As Integer
		Dim strMsg As String

		' A database failure shows the message returned by the data layer and returns False, so
		' Load skips DspData.
		If objDB.GraphStdVal.GetData(tData, lngCount, strMsg) = False Then
			MsgBox(strMsg, vbCritical, rm.GetString("C4"))
			Exit Function
		End If
		' Exactly one row is required. Both 0 rows and 2 or more rows show M1024 and return False.
		If lngCount <> 1 Then
            'データがない場合、呼び出し元に戻る
            MsgBox(rm.GetString("M1024"), vbCritical, rm.GetString("C4"))
            Exit Function
        End If

        GetData = True

    End Function

    '==================================================================
    '機能：データを表示する
    '
    '引数：tData
    '
    '戻値：True-更新成功, False-更新失敗
    '
    '備考：
    '==================================================================
    Private Function DspData(ByVal tData As ControlDB.clsGraphStdVal.tGraphStdVal) As Boolean
        DspData = False
        '--- BP上/下限値
        cmbLo1.SelectedIndex = tData.BpLo - 1
        cmbHi1.SelectedIndex = tData.BpHi - 1
        '---Deep上/下限値
        cmbLo3.SelectedIndex = tData.DpLo - 1
        cmbHi3.SelectedIndex = tData.DpHi - 1
        '--- Deep上限達成状態継続時間
        cmbTm.SelectedIndex = tData.TmHi - 1
        '--- deep上限達成状態継続時間
        cmbTmHome.SelectedIndex = tData.TmHiHome

        'modeKorO
        cmbModeSelect.SelectedIndex = tData.ModeKorO - 1

        '--- BP上/下限値
        txtHpAIS.Text = tData.HpAIS
        ' Option Strict Off lets the numeric fields be assigned to Text through implicit
        ' conversion.
        txtHpAID.Text = tData.HpAID
        txtHpSIS.Text = tData.HpSIS
        txtHpSID.Text = tData.HpSID


        txtHoAIS.Text = tData.HoAIS
        txtHoAID.Text = tData.HoAID
        txtHoSIS.Text = tData.HoSIS
        txtHoSID.Text = tData.HoSID


        DspData = True

    End Function


    '==================================================================
    '機能：ﾚｺｰﾄﾞｶｳﾝﾄを取得する
    '
    '引数：lnCnt, 検索結果
    '
    '戻値：True 実行成功 False 実行失敗
    '
    '備考：
    '==================================================================
    Private Function RecordCount(ByRef lnCnt As Long) As Boolean
        RecordCount = False

        ' The count is reset first, so a failure before the loop leaves 0 while returning False.
        lnCnt = 0

        Dim strMsg As String

        If objDB.GraphStdVal.CreateRecordSet("", strMsg) = False Then
            MsgBox(strMsg, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, rm.GetString("C4"))
            Exit Function
        End If
        ' Counts rows by reading each one through the open reader, without loading any values.
        While objDB.GraphStdVal.Read("") = True

            lnCnt = lnCnt + 1

        End While

        ' The reader is closed only after a successful open.
        objDB.GraphStdVal.CloseReader("")
        RecordCount = True
    End Function

	'==================================================================
	'機能：データを削除する
	'
	'引数：なし
	'
	'戻値：True-更新成功, False-更新失敗
	'
	'備考：本メソッドの追加时に処理漏れや同名ﾒｿｯﾄﾞがないかと確認すること
	'==================================================================
    Private Function DeleteData() As Boolean
        DeleteData = False
        Dim strMsg As String
        ' On failure the message from the data layer is shown and False is returned, which stops
        ' btnEntry_Click from inserting.
        If objDB.GraphStdVal.DeleteRecord(strMsg) = False Then

            MsgBox(strMsg, vbCritical, rm.GetString("C4"))

            Exit Function
        End If

        DeleteData = True

    End Function

    '==================================================================
    '機能：データを登録する
    '
    '引数：なし
    '
    '戻値：True-更新成功, False-更新失敗
    '
    '備考：
    '==================================================================
    Private Function InsertData() As Boolean
        InsertData = False
        Dim strMsg As String
        ' Overwrites the shared tData field with the current control values.
        With tData
            '--- BP上/下限値
            .BpLo = cmbLo1.SelectedIndex + 1
            .BpHi = cmbHi1.SelectedIndex + 1
            ' The pulse limits reuse the blood-pressure combo selections, which matches the
            ' "mmHg/bpm" item labels.
            .PulLo = cmbLo1.SelectedIndex + 1
            .PulHi = cmbHi1.SelectedIndex + 1

            '---Deep上/下限値
            .DpLo = cmbLo3.SelectedIndex + 1
            .DpHi = cmbHi3.SelectedIndex + 1

            '--- Deep上限達成状態継続時間
            .TmHi = cmbTm.SelectedIndex + 1
            '--- deep上限達成状態継続時間
            .TmHiHome = cmbTmHome.SelectedIndex

            'modeKorO
            tData.ModeKorO = cmbModeSelect.SelectedIndex + 1
            '--- BP上/下限値
            .HpAIS = Val(txtHpAIS.Text)
            .HpAID = Val(txtHpAID.Text)
            .HpSIS = Val(txtHpSIS.Text)
            .HpSID = Val(txtHpSID.Text)

            '家庭用
            .HoAIS = Val(txtHoAIS.Text)
            .HoAID = Val(txtHoAID.Text)
            .HoSIS = Val(txtHoSIS.Text)
            .HoSID = Val(txtHoSID.Text)

        End With

        ' Any error is reported here, and the caller ignores the return value.
        If objDB.GraphStdVal.InsertRecord(tData, strMsg) = False Then

            MsgBox(strMsg, vbCritical, rm.GetString("C4"))

            Exit Function
        End If

        InsertData = True

    End Function

    '==================================================================
    '機能：データを更新する
    '
    '引数：なし
    '
    '戻値：True-更新成功, False-更新失敗
    '
    '備考：本メソッドの追加时に処理漏れや同名ﾒｿｯﾄﾞがないかと確認すること
    '==================================================================
    Private Function UpdateData() As Boolean
        UpdateData = False

        Dim strMsg As String

        ' Uses the same control-to-field mapping as InsertData, so any change must be made in both
        ' methods or insert and update will store different values.
        With tData
            '--- BP上/下限値
            .BpLo = cmbLo1.SelectedIndex + 1
            .BpHi = cmbHi1.SelectedIndex + 1
            .PulLo = cmbLo1.SelectedIndex + 1
            .PulHi = cmbHi1.SelectedIndex + 1

            '---Deep上/下限値
            .DpLo = cmbLo3.SelectedIndex + 1
            .DpHi = cmbHi3.SelectedIndex + 1

            '--- Deep上限達成状態継続時間
            .TmHi = cmbTm.SelectedIndex + 1
            '--- deep上限達成状態継続時間
            .TmHiHome = cmbTmHome.SelectedIndex

            'modeKorO
            tData.ModeKorO = cmbModeSelect.SelectedIndex + 1

            '--- BP上/下限値
            .HpAIS = Val(txtHpAIS.Text)
            .HpAID = Val(txtHpAID.Text)
            .HpSIS = Val(txtHpSIS.Text)
            .HpSID = Val(txtHpSID.Text)

            .HoAIS = Val(txtHoAIS.Text)
            .HoAID = Val(txtHoAID.Text)
            .HoSIS = Val(txtHoSIS.Text)
            .HoSID = Val(txtHoSID.Text)
        End With

        ' UpdateRecord receives the whole structure built above, and a failure shows its message
        ' and returns False.
        If objDB.GraphStdVal.UpdateRecord(tData, strMsg) = False Then

            MsgBox(strMsg, vbCritical, rm.GetString("C4"))

            Exit Function
        End If

        UpdateData = True

    End Function
End Class
