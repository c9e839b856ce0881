' Manages the patient-detail panel of frmDspPatient in both directions. For editing, each Enter
' handler passes its box to TextSelect, and the KeyPress handlers pass key events to shared
' checkers. Each LostFocus handler copies its control into the cached record tDataP(0) and saves
' it through UpdatePatientData, which also redraws the folder list after name or birthday edits.
' For loading, SetPersonAndData finds the patient in trvGroup by tag, then DspInfoPatient fills
' the controls, DspPatientMeas fills vasHistory newest first, and the row matching a given time
' becomes active. DspInfoPatientAll lists a folder's patients in vasPatient, and DeletePatient
' removes the active row's patient by KarteNO. The labels lblPatientID, lblMeasID and lblFolder
' are the keys for every query, and tab page 2 is enabled only when measurement records are found.
#Region "Option, Import"

Option Strict Off
Option Explicit On 
Imports System.Math
Imports ControlDB.clsDB
Imports ControlDB.clsPatient
Imports ControlDB.clsFolder
Imports ControlDB.clsMeasMain
Imports ControlDB.clsMeasData
Imports FarPoint.Win.Spread

#End Region

Partial Public Class frmDspPatient
    Inherits System.Windows.Forms.Form

#Region "間接イベント処理"

    '**********************************************************************************
    '名称    : txtLastName_LostFocus
    '機能内容: フォーカスLOST時の間接処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtLastName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtLastName.LostFocus

        'DBオブジェクトが生成されていない時は処理しない
        If IsNothing(tDataP) = True Then
            ' Every LostFocus handler here starts with this guard because each one indexes
            ' tDataP(0); until a patient record has been cached, leaving a box changes nothing.
            Exit Sub
        End If

        '名前が空の時
        If txtLastName.Text.TrimEnd = "" Then
            ' A blank or spaces-only surname is refused and focus is sent back to the box, so the
            ' cached record keeps its old name; UpdatePatientData would refuse to save anyway,
            ' because it requires both name boxes to be non-blank.
            MsgBox(rm.GetString("M1053"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
            txtLastName.Focus()
        Else
            'データが以前と異なる時
            If tDataP(0).LastName <> txtLastName.Text.TrimEnd Then

                '姓を入れ替える
                tDataP(0).LastName = txtLastName.Text.TrimEnd

                '患者更新
                UpdatePatientData(tDataP(0), False, True)

                ' Reached only when the trimmed text differs from the cached name, so tabbing
                ' through an unchanged name neither writes to the database nor touches the tree.
                ' The save above passes bKarte False and bRefresh True, so the folder list is
                ' redrawn with the new name when it is visible. This local tndTemp hides the
                ' form-level one that SetPersonAndData caches, so that cache is left untouched.
                Dim tndTemp As TreeNode
                '該当するノードを見つける
                SearchTreeNodeByPatientID(trvGroup.Nodes(0), lblPatientID.Text, tndTemp)

                ' SearchTreeNodeByPatientID is given the tree root and the ID in lblPatientID to
                ' fill tndTemp; when it comes back empty, the tree label is simply not updated.
                If Not tndTemp Is Nothing Then

                    '表示順が「姓、名」で表示される言語ならば（日本語、中国語）
                    Select Case sLang
                        ' Japanese and Chinese put the surname first and every other language puts
                        ' the given name first. For example, LastName "Lee" and FirstName "Ann"
                        ' give "Lee Ann" for ja or zh and "Ann Lee" otherwise. DspInfoPatientAll
                        ' uses the same rule for column 0, so the tree and the list agree.
                        Case "ja", "zh"
                            tndTemp.Text = tDataP(0).LastName & " " & tDataP(0).FirstName
                        Case Else
                            tndTemp.Text = tDataP(0).FirstName & " " & tDataP(0).LastName
                    End Select
                End If
            End If
        End If
    End Sub

    '**********************************************************************************
    '名称    : txtFirstName_LostFocus
    '機能内容: フォーカスLOST時の間接処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtFirstName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtFirstName.LostFocus

        'DBオブジェクトが生成されていない時は処理しない
        If IsNothing(tDataP) = True Then
            ' Same guard as the surname handler: nothing is cached yet, so there is nothing to
            ' update.
            Exit Sub
        End If

        '名前が空の時
        If txtFirstName.Text.TrimEnd = "" Then
            ' A blank given name gets the same message as a blank surname and focus returns to
            ' this box, leaving the stored FirstName unchanged.
            MsgBox(rm.GetString("M1053"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
            txtFirstName.Focus()
        Else
            'データが以前と異なる時
            If tDataP(0).FirstName <> txtFirstName.Text.TrimEnd Then

                '名を入れ替える
                tDataP(0).FirstName = txtFirstName.Text.TrimEnd
                '患者更新
                UpdatePatientData(tDataP(0), False, True)

                ' Mirrors the surname path: the save redraws the folder list, and the tree node
                ' for lblPatientID is relabelled below in the current language's name order.
                Dim tndTemp As TreeNode
                '該当するノードを見つける
                SearchTreeNodeByPatientID(trvGroup.Nodes(0), lblPatientID.Text, tndTemp)

                If Not tndTemp Is Nothing Then

                    '表示順が「姓、名」で表示される言語ならば（日本語、中国語）
                    Select Case sLang
                        ' Both names are rebuilt from the cached record rather than the text
                        ' boxes, so the node shows exactly what was saved.
                        Case "ja", "zh"
                            tndTemp.Text = tDataP(0).LastName & " " & tDataP(0).FirstName
                        Case Else
                            tndTemp.Text = tDataP(0).FirstName & " " & tDataP(0).LastName
                    End Select
                End If
            End If
        End If

    End Sub

    '**********************************************************************************
    '名称    : dtpBirth_LostFocus
    '機能内容: フォーカスLOST時の間接処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub dtpBirth_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles dtpBirth.LostFocus

        'DBオブジェクトが生成されていない時は処理しない
        If IsNothing(tDataP) = True Then
            ' A date picker always holds a value, so there is no blank check. The save passes
            ' bRefresh True so the age column in vasPatient, computed by CalAge in
            ' DspInfoPatientAll, follows the new birthday.
            Exit Sub
        End If

        '日付を入れ替える
        tDataP(0).Birthday = dtpBirth.Value

        '患者更新
        UpdatePatientData(tDataP(0), False, True)

    End Sub


    '**********************************************************************************
    '名称    : txtComment1_LostFocus
    '機能内容: フォーカスLOST時の間接処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtComment1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtComment1.LostFocus

        'DBオブジェクトが生成されていない時は処理しない
        If IsNothing(tDataP) = True Then
            ' Comments are not shown in vasPatient, so the save uses the default arguments: no
            ' KarteNo duplicate check and no list refresh. Only trailing spaces are removed;
            ' leading spaces are kept.
            Exit Sub
        End If

        'データを入れ替える
        tDataP(0).Comments1 = txtComment1.Text.TrimEnd

        '患者更新
        UpdatePatientData(tDataP(0))

    End Sub

    '**********************************************************************************
    '名称    : txtComment2_LostFocus
    '機能内容: フォーカスLOST時の間接処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtComment2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtComment2.LostFocus

        'DBオブジェクトが生成されていない時は処理しない
        If IsNothing(tDataP) = True Then
            ' Same as Comment1: trailing spaces trimmed, saved without the duplicate check and
            ' without a list redraw.
            Exit Sub
        End If

        'データを入れ替える
        tDataP(0).Comments2 = txtComment2.Text.TrimEnd

        '患者更新
        UpdatePatientData(tDataP(0))

    End Sub


    '**********************************************************************************
    '名称    : txtHeight_LostFocus
    '機能内容: フォーカスLOST時の間接処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtHeight_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtHeight.LostFocus

        'DBオブジェクトが生成されていない時は処理しない
        If IsNothing(tDataP) = True Then
            ' Height is trimmed on both sides, unlike the free-text fields, which only drop
            ' trailing spaces. Typing in this box is limited by ChkKeyPressSng in the KeyPress
            ' handler below.
            Exit Sub
        End If

        '高さを入れ替える
        tDataP(0).Height = txtHeight.Text.Trim

        '患者更新
        UpdatePatientData(tDataP(0))

    End Sub

    '**********************************************************************************
    '名称    : txtWeight_LostFocus
    '機能内容: フォーカスLOST時の間接処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtWeight_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtWeight.LostFocus

        'DBオブジェクトが生成されていない時は処理しない
        If IsNothing(tDataP) = True Then
            ' Weight follows Height exactly: both-side trim, key filtering by ChkKeyPressSng, and
            ' a save without refresh.
            Exit Sub
        End If

        '体重を入れ替える
        tDataP(0).Weight = txtWeight.Text.Trim

        '患者更新
        UpdatePatientData(tDataP(0))

    End Sub

    '**********************************************************************************
    '名称    : txtAddress_LostFocus
    '機能内容: フォーカスLOST時の間接処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtAddress_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtAddress.LostFocus

        'DBオブジェクトが生成されていない時は処理しない
        If IsNothing(tDataP) = True Then
            ' The address keeps leading spaces (TrimEnd only) and is saved without touching the
            ' list.
            Exit Sub
        End If

        '住所を入れ替える
        tDataP(0).Address = txtAddress.Text.TrimEnd

        '患者更新
        UpdatePatientData(tDataP(0))

    End Sub

    '**********************************************************************************
    '名称    : txtPhone_LostFocus
    '機能内容: フォーカスLOST時の間接処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtPhone_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtPhone.LostFocus

        'DBオブジェクトが生成されていない時は処理しない
        If IsNothing(tDataP) = True Then
            ' The phone number is trimmed on both ends; which characters can be typed is decided
            ' by ChkKeyPressPhone.
            Exit Sub
        End If

        '電話を入れ替える
        tDataP(0).Phone = txtPhone.Text.Trim

        '患者更新
        UpdatePatientData(tDataP(0))

    End Sub


    '**********************************************************************************
    '名称    : txtInsurance_LostFocus
    '機能内容: フォーカスLOST時の間接処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtInsurance_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtInsurance.LostFocus

        'DBオブジェクトが生成されていない時は処理しない
        If IsNothing(tDataP) = True Then
            ' Insurance text keeps leading spaces and is saved with the default arguments.
            Exit Sub
        End If

        '保険を入れ替える
        tDataP(0).Insurance = txtInsurance.Text.TrimEnd

        '患者更新
        UpdatePatientData(tDataP(0))

    End Sub

    '**********************************************************************************
    '名称    : txtEmail_LostFocus
    '機能内容: フォーカスLOST時の間接処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtEmail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtEmail.LostFocus

        'DBオブジェクトが生成されていない時は処理しない
        If IsNothing(tDataP) = True Then
            ' The email address is stored as typed apart from trailing spaces; no format check is
            ' made here.
            Exit Sub
        End If

        '電子Mailを入れ替える
        tDataP(0).Email = txtEmail.Text.TrimEnd

        '患者更新
        UpdatePatientData(tDataP(0))

    End Sub


    '**********************************************************************************
    '名称    : txtDoctor_LostFocus
    '機能内容: フォーカスLOST時の間接処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtDoctor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtDoctor.LostFocus

        'DBオブジェクトが生成されていない時は処理しない
        If IsNothing(tDataP) = True Then
            ' The doctor's name is saved like the other free-text fields, without a list redraw.
            Exit Sub
        End If

        '主治医を入れ替える
        tDataP(0).Doctor = txtDoctor.Text.TrimEnd

        '患者更新
        UpdatePatientData(tDataP(0))

    End Sub


    '**********************************************************************************
    '名称    : txtMedicine_LostFocus
    '機能内容: フォーカスLOST時の間接処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtMedicine_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtMedicine.LostFocus

        'DBオブジェクトが生成されていない時は処理しない
        If IsNothing(tDataP) = True Then
            ' The medications box fills the Medications field; the control name and the field name
            ' differ.
            Exit Sub
        End If

        '常用薬を入れ替える
        tDataP(0).Medications = txtMedicine.Text.TrimEnd

        '患者更新
        UpdatePatientData(tDataP(0))

    End Sub
#End Region

#Region "アップデート"

    '**********************************************************************************
    '名称    : UpdatePatientData
    '機能内容: データベースの更新処理。
    '引数    : tDataP   - 患者データ
    '        : bKarte   - カルテNoチェックの有無
    '        : bRefresh - 再表示の有無
    '戻り値  : True  - 正常終了
    '       : False - 異常終了
    '備考    : 
    '**********************************************************************************
    Private Function UpdatePatientData(ByVal tDataP As tPatient, _
                                       Optional ByVal bKarte As Boolean = False, _
                                       Optional ByVal bRefresh As Boolean = False) As Boolean

        ' Saves the record passed in for the patient whose ID is in lblPatientID. At most three
        ' database calls are made: an optional KarteNo duplicate query, an existence query, then
        ' the write. The parameter tDataP hides the form-level tDataP inside this function. Every
        ' early exit returns the function's default of False.
        Dim lngRows As Long                 'レコード数
        Dim sReturn As String               'リターン値
        Dim tData() As tPatient             'データ(数m)
        Dim bRtn As Boolean = False         '処理結果

        ' The guard reads the screen controls, not the record passed in. If the ID label, the
        ' KarteNo box or either name box is blank, nothing is queried or written and False is
        ' returned without a message.
        If lblPatientID.Text.Trim <> "" And txtKarte.Text.Trim <> "" _
                                        And txtLastName.Text.Trim <> "" _
                                        And txtFirstName.Text.Trim <> "" Then

            'カルテNoチェック
            If bKarte = True Then

                'GET DATA FROM PATIENT
                If objDB.Patient.GetData("WHERE KarteNo = '" & txtKarte.Text.Trim.Replace("'", "''") & "' " & _
                                         "AND ID <> " & lblPatientID.Text.Trim, tData, _
                                          lngRows, sReturn) = False Then
                    ' The duplicate query failed; the message that GetData put in sReturn is shown
                    ' and nothing is saved.
                    MsgBox(sReturn, MsgBoxStyle.Critical, rm.GetString("C4"))
                    Exit Function
                End If

                'カルテNoがデータベースに存在する時
                If lngRows <> 0 Then
                    'カルテNOが登録ずみです。
                    MsgBox(rm.GetString("M1010") & vbCr & _
                            rm.GetString("M1085"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
                    ' The query excludes the current ID, so re-saving a patient's own KarteNo
                    ' finds no rows. For example, entering a number already used by patient 12
                    ' while editing patient 7 returns one row, and the save stops with False.
                    ' Single quotes in the box are doubled for the SQL literal, so O'Neil is sent
                    ' as 'O''Neil'.
                    Exit Function
                End If

            End If

            ' tData is emptied before reuse, so the existence query below does not start from the
            ' duplicate query's results.
            tData = Nothing

            'GET DATA FROM PATIENT
            If objDB.Patient.GetData("WHERE ID = " & lblPatientID.Text.Trim, tData, _
                    lngRows, sReturn) = False Then
                'エラー処理
                MsgBox(sReturn, MsgBoxStyle.Critical, rm.GetString("C4"))
                Exit Function
            End If

            ' Exactly one row must exist for the ID. Zero rows, for example a patient removed
            ' elsewhere, or more than one row is reported as a critical error and the write is
            ' skipped.
            If lngRows <> 1 Then
                'データベースが破壊されています。
                MsgBox(rm.GetString("M1014"), MsgBoxStyle.Critical, rm.GetString("C4"))
                Exit Function
            End If

            'UPDATE DATA
            If objDB.Patient.UpdateRecord2(tDataP, lblPatientID.Text.Trim, "", sReturn) = False Then
                'エラー処理
                MsgBox(sReturn, MsgBoxStyle.Critical, rm.GetString("C4"))
                ' UpdateRecord2 is keyed by the text of lblPatientID, not by any ID inside the
                ' record, so the label decides which row is overwritten.
                Exit Function
            End If

            '再表示フラグと可視フラグが立っていたら
            If bRefresh = True And vasPatient.Visible = True Then
                'モードフォルダを再表示
                DspInfoPatientAll(lblFolder.Text, bRefresh)
            End If

            ' Reached only after the write succeeded. The refresh above happens only when it was
            ' requested and the folder list is on screen; it calls DspInfoPatientAll with bRefresh
            ' True, so the sheet is not emptied first.
            bRtn = True

        End If

        ' True only on a completed save; a failed guard returns the initial False.
        Return bRtn

    End Function


    '********************************************************************************
    ' 機能:計測データベースを更新する
    '
    ' 返り値:
    '
    ' 機能説明:
    '
    ' 備考: 呼出し元では、時系列情報を更新処理を行っていない場合が多い
    '********************************************************************************
    Private Function UpdateMeasMainData(ByVal tDataMeasOne As tMeasMain, _
                                       Optional ByVal bRefresh As Boolean = False) _
                                       As Boolean

        ' Stamps the measurement record with LoginName and the current time, then writes it under
        ' the IDs in lblMeasID and lblPatientID. When no measurement ID is shown, nothing is
        ' stamped or written and False is returned.
        Dim sReturn As String               'リターン値
        Dim bRtn As Boolean = False         '処理結果

        If lblMeasID.Text.Trim <> "" Then

            ' The stamp is applied to the record passed in just before the write, so callers do
            ' not need to set it themselves.
            tDataMeasOne.UpdateUserName = LoginName
            tDataMeasOne.UpdateDateTime = Now()

            'UPDATE DATA
            If objDB.MeasMain.UpdateRecord2(tDataMeasOne, lblMeasID.Text, lblPatientID.Text, _
                sReturn, "") = False Then
                'エラー処理
                MsgBox(sReturn, MsgBoxStyle.Critical, rm.GetString("C4"))
                ' On a failed write the error is shown and False is returned; the history list is
                ' not redrawn.
                Exit Function
            End If

            ' DspPatientMeas with bRefresh True rewrites the history rows in place without zeroing
            ' the row count first.
            If bRefresh = True Then
                'モードフォルダを再表示
                DspPatientMeas(lblPatientID.Text, True)
            End If

            bRtn = True

        End If

        Return bRtn

    End Function

    '********************************************************************************
    ' 機能:
    '
    ' 返り値:
    '
    ' 機能説明: 
    '
    ' 備考: 
    '********************************************************************************
    Private Function GetMeasMainData(ByRef tDataMeasOne() As tMeasMain) As Boolean
        ' Fetches the single MeasMain row matching both lblMeasID and lblPatientID into a
        ' one-element array. Tab page 2 is enabled only when exactly one row is found.
        Dim bRet As Boolean = False
        Dim lngRows As Long                 'レコード数
        Dim sReturn As String               'リターン値
        Dim tDataMeasAll() As tMeasMain     'データ(数m)

        ' An empty label makes the query impossible; the output is set to Nothing and the tab is
        ' disabled. The check compares untrimmed text, so a label holding only spaces still goes
        ' to the query.
        If lblMeasID.Text = "" Or _
           lblPatientID.Text = "" Then

            tDataMeasOne = Nothing

            '時系列情報参照を禁止する
            tabPatient.TabPages(2).Enabled = False
            Exit Function
        End If

        'GET DATA FROM MEASMAIN
        If objDB.MeasMain.GetData("WHERE ID = " & lblMeasID.Text & _
                              " AND PatientID = " & lblPatientID.Text, _
                              tDataMeasAll, _
                              lngRows, sReturn) = False Then

            'エラー処理
            MsgBox(sReturn, MsgBoxStyle.Critical, rm.GetString("C4"))
            ' On a query error, the output array and the tab state are left as they were, and
            ' False is returned.
            Exit Function
        End If

        ' Zero or several matches count as no measurement: the output is cleared and the tab
        ' disabled, as with empty labels.
        If lngRows <> 1 Then
            tDataMeasOne = Nothing

            '時系列情報参照を禁止する
            tabPatient.TabPages(2).Enabled = False
            Exit Function
        End If

        ' ReDim to upper bound 0 gives exactly one element, which receives the first (and only)
        ' row found.
        ReDim tDataMeasOne(0)
        tDataMeasOne(0) = tDataMeasAll(0)

        '時系列情報参照を許可
        tabPatient.TabPages(2).Enabled = True

        bRet = True

        Return bRet

    End Function

#End Region

#Region "フォーカス取得時の処理"


    '**********************************************************************************
    '名称    : txtKarte_Enter
    '機能内容: テキストボックスにフォーカス入った時の処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtKarte_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtKarte.Enter

        ' The Enter event fires whether focus arrives by Tab or by mouse, so TextSelect runs on
        ' every entry; each handler in this region passes its own box.
        TextSelect(txtKarte)
    End Sub

    '**********************************************************************************
    '名称    : txtLastName_Enter
    '機能内容: テキストボックスにフォーカス入った時の処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtLastName_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtLastName.Enter

        TextSelect(txtLastName)
    End Sub

    '**********************************************************************************
    '名称    : txtFirstName_Enter
    '機能内容: テキストボックスにフォーカス入った時の処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtFirstName_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtFirstName.Enter

        TextSelect(txtFirstName)
    End Sub

    '**********************************************************************************
    '名称    : txtComment1_Enter
    '機能内容: テキストボックスにフォーカス入った時の処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtComment1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtComment1.Enter

        TextSelect(txtComment1)
    End Sub


    '**********************************************************************************
    '名称    : txtComment2_Enter
    '機能内容: テキストボックスにフォーカス入った時の処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtComment2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtComment2.Enter

        TextSelect(txtComment2)
    End Sub


    '**********************************************************************************
    '名称    : txtHeight_Enter
    '機能内容: テキストボックスにフォーカス入った時の処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtHeight_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtHeight.Enter

        TextSelect(txtHeight)
    End Sub

    '**********************************************************************************
    '名称    : txtWeight_Enter
    '機能内容: テキストボックスにフォーカス入った時の処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtWeight_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtWeight.Enter

        TextSelect(txtWeight)
    End Sub

    '**********************************************************************************
    '名称    : txtAddress_Enter
    '機能内容: テキストボックスにフォーカス入った時の処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtAddress_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtAddress.Enter

        TextSelect(txtAddress)
    End Sub

    '**********************************************************************************
    '名称    : txtPhone_Enter
    '機能内容: テキストボックスにフォーカス入った時の処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtPhone_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtPhone.Enter

        TextSelect(txtPhone)
    End Sub

    '**********************************************************************************
    '名称    : txtInsurance_Enter
    '機能内容: テキストボックスにフォーカス入った時の処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtInsurance_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtInsurance.Enter

        TextSelect(txtInsurance)
    End Sub

    '**********************************************************************************
    '名称    : txtEmail_Enter
    '機能内容: テキストボックスにフォーカス入った時の処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtEmail_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtEmail.Enter

        TextSelect(txtEmail)
    End Sub

    '**********************************************************************************
    '名称    : txtDoctor_Enter
    '機能内容: テキストボックスにフォーカス入った時の処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtDoctor_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtDoctor.Enter

        TextSelect(txtDoctor)
    End Sub

    '**********************************************************************************
    '名称    : txtMedicine_Enter
    '機能内容: テキストボックスにフォーカス入った時の処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtMedicine_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtMedicine.Enter

        TextSelect(txtMedicine)
    End Sub

    '**********************************************************************************
    '名称    : txtRecorderID_Enter
    '機能内容: テキストボックスにフォーカス入った時の処理
    '引数    : 
    '戻り値  : 
    '備考    : 
    '**********************************************************************************
    Private Sub txtRecorderID_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtRecorderID.Enter

        TextSelect(txtRecorderID)
    End Sub

#End Region

#Region "キーイベントによるデータチェック"

    '**********************************************************************************
    '名称    : txtHeight_KeyPress
    '機能内容: キー入力制限
    '引数    : 
    '戻り値  : 
    '備考    : 数字と小数を入力可能
    '**********************************************************************************
    Private Sub txtHeight_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles txtHeight.KeyPress

        ' Height and weight share ChkKeyPressSng, so both boxes accept the same keys; the checker
        ' gets the event arguments and decides what happens to the key.
        ChkKeyPressSng(e)

    End Sub


    '**********************************************************************************
    '名称    : txtWeight_KeyPress
    '機能内容: キー入力制限
    '引数    : 
    '戻り値  : 
    '備考    : 数字と小数を入力可能
    '**********************************************************************************
    Private Sub txtWeight_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles txtWeight.KeyPress

        ChkKeyPressSng(e)

    End Sub

    '**********************************************************************************
    '名称    : txtPhone_KeyPress
    '機能内容: キー入力制限
    '引数    : 
    '戻り値  : 
    '備考    : 電話番号を入力可能
    '**********************************************************************************
    Private Sub txtPhone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles txtPhone.KeyPress

        ' The phone box uses a separate checker, ChkKeyPressPhone, from the numeric boxes.
        ChkKeyPressPhone(e)

    End Sub


    '**********************************************************************************
    '名称    : txtRecorderID_KeyPress
    '機能内容: キー入力制限
    '引数    : 
    '戻り値  : 
    '備考    : 数字のみを入力可能
    '**********************************************************************************
    Private Sub txtRecorderID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles txtRecorderID.KeyPress

        ' The recorder ID box uses ChkKeyPressInt, unlike the decimal checker used for height and
        ' weight.
        ChkKeyPressInt(e)

    End Sub
#End Region

#Region "データを読み込み"

    '********************************************************************************
    ' 機能: コントロールをクリアする
    '
    ' 返り値:
    '
    ' 機能説明:
    '
    ' 備考: 
    '********************************************************************************
    Private Sub ClearPatientInfo()

        'コントロールをクリア
        txtKarte.Text = ""

        '経過画面
        txtHeight.Text = "" : txtWeight.Text = "" : txtInsurance.Text = "" : txtEmail.Text = ""
        ' Combo boxes are reset to SelectedIndex -1, which shows no selection.
        txtMedicine.Text = "" : cmbWpHH.SelectedIndex = -1 : cmbWpMM.SelectedIndex = -1
        cmbSpHH.SelectedIndex = -1 : cmbSpMM.SelectedIndex = -1 : txtRecorderID.Text = ""
        txtComment1.Text = "" : txtComment2.Text = ""

        '患者情報画面
        txtFirstName.Text = "" : txtLastName.Text = "" : txtAddress.Text = "" : txtPhone.Text = ""
        ' cmbSex goes to index 0, not -1: DspInfoPatient uses Sex directly as the index, and code
        ' 0 is the unspecified case in DspInfoPatientAll. The date picker cannot be empty, so it
        ' is reset to FIXDATE.
        txtDoctor.Text = "" : dtpBirth.Value = FIXDATE : cmbSex.SelectedIndex = 0
        cmbBuzzer.SelectedIndex = -1 : cmbDisp.SelectedIndex = -1 : cmbFirstPrs.SelectedIndex = -1
        cmbMeasMach.SelectedIndex = -1

        cmbCuf.SelectedIndex = -1
        ' The history tab stays disabled until DspPatientMeas or GetMeasMainData finds records
        ' again.
        tabPatient.TabPages(2).Enabled = False '経過情報タブを使用不可

    End Sub

    '********************************************************************************
    ' 機能: IDと、サブIDの日付をもとに現在の表示を設定する
    '
    ' 返り値:処理結果
    '
    ' 機能説明:
    '  指定の患者、計測を選択して、その計測時の一覧をセットする。
    '  計測日付情報に該当するものが存在しない場合は、行は選択されない。
    '
    ' 備考:
    '  トルードノード選択により、一覧での選択が行われる。
    '********************************************************************************
    Public Function SetPersonAndData(ByVal sID As String, ByVal dtMeasDate As DateTime) As Boolean
        ' Finds the patient node with ID sID in trvGroup, selects it, and loads the patient panel
        ' and history list. It then makes active the history row whose date equals dtMeasDate to
        ' the minute. Returns False when the ID is not in the tree or the patient query fails.
        Dim i As Long                           '汎用カウンタ
        Dim tndNode As TreeNode                 '汎用トルードノード
        Dim tndopPatientInfo As TreeNode        '検索結果ノード
        Dim sReturn As String                   'DB戻り値
        Dim bReturn As Boolean = False          'DB処理結果
        Dim tData() As tPatient                 'DB検索結果
        Dim lngRows As Long                     'DB検索結果
        Dim bFound As Boolean                   '処理結果
        Dim dt As DateTime                      '読み込み日付

        '指定IDでトレードノードを検索
        For Each tndNode In trvGroup.Nodes
            ' Each top-level node's subtree is searched in turn, and tndopPatientInfo receives any
            ' node SearchNode matches.
            bFound = SearchNode(tndNode, sID, tndopPatientInfo)
        Next

        ' An unknown ID returns at once, before any selection, caching or query.
        If Not bFound Then Return False

        'キャッシュに現在の情報をセット
        tndTemp = tndopPatientInfo
        ' The form-level tndTemp and sFolderLabel keep the found node and its text for the form's
        ' other handlers.
        sFolderLabel = tndTemp.Text

        'ノードを選択状態にする
        trvGroup.SelectedNode = tndopPatientInfo

        trvGroup.Focus()

        'Get Data From Patient
        If objDB.Patient.GetData("WHERE ID = " & sID, tData, lngRows, sReturn) = False Then
            'エラー処理
            MsgBox(sReturn, MsgBoxStyle.Critical, rm.GetString("C4"))
            ' After a failed query, the tree selection made above remains, but the panels are not
            ' loaded and False is returned.
            Exit Function
        Else
            ' Hiding vasPatient also means UpdatePatientData skips its folder-list refresh while a
            ' single patient's history is shown.
            vasPatient.Visible = False
            vasHistory.Visible = True

            '患者情報をダイアログへ表示する
            DspInfoPatient(tData)

            ' Called without bRefresh, so vasHistory is emptied and rebuilt newest first.
            DspPatientMeas(sID)

            Dim vas As FpSpread
            vas = vasHistory
            With vas
                'ウィンドウ更新濃度対応
                .SuspendLayout()

                'VASのデータセット部分
                .ActiveSheet.ActiveRowIndex = -1

                ' DspPatientMeas has already picked the last selected row, but the index was reset
                ' to -1 above, so after this loop a row is active only when its date matches.
                ' Column 7 holds the full date string written by DspPatientMeas and is parsed back
                ' here; the search list shows no seconds, so the two compare to the minute.
                For i = 0 To vas.ActiveSheet.RowCount - 1

                    '日付を変更
                    dt = ChgDateFormatToDate(vas.ActiveSheet.GetText(i, 7), _
                                    sLang, sArea)

                    ' Both sides are formatted to the minute. For example, a row stored at
                    ' 08:30:45 matches a request for 08:30:10 on the same day, but a row at
                    ' 08:31:00 does not.
                    If Format(dt, "yyyyMMddHHmm") = Format(dtMeasDate, "yyyyMMddHHmm") Then
                        '該当する日付のデータが見つかりました
                        vas.ActiveSheet.ActiveRowIndex = i

                        '指定場所にスクロール
                        vas.SetViewportTopRow(0, i)

                        ' The first matching row wins. SetViewportTopRow(0, i) scrolls the first
                        ' viewport so that this row is at the top.
                        Exit For
                    End If
                Next

                .ResumeLayout()

            End With


            ' True even when no history row matched: the result only says the patient was found
            ' and loaded.
            bReturn = True

        End If

        '関数抜け処理
        SetPersonAndData = bReturn

End Function

    '********************************************************************************
    ' 機能:指定IDの患者ノードを検索する
    '
    ' 返り値: True - 見つかった
    '
    ' 機能説明:
    '
    ' 備考:
    '********************************************************************************
    Private Function SearchNode(ByVal Node As TreeNode, ByVal sID As String, _
                                ByRef TreeNodeRet As TreeNode) As Boolean

        ' Tags are "kind:id" strings split on ':'. A node matches when its kind is not "Folder"
        ' and its id equals sID; for example, a tag with id part "42" matches sID "42". Only the
        ' children of Node are examined, never Node itself.
        Dim tnd As TreeNode         'TreeNode
        Dim sTemp() As String       'テンポラリ文字列

        For Each tnd In Node.Nodes
            sTemp = Split(tnd.Tag, ":")
            If Not sTemp Is Nothing Then
                ' Folders with children are searched depth-first and the first match anywhere
                ' below wins. Patient nodes are compared on their id part.
                If sTemp(0) = "Folder" And tnd.GetNodeCount(True) <> 0 Then
                    If SearchNode(tnd, sID, TreeNodeRet) Then
                        Return True
                    End If
                ElseIf sTemp(0) <> "Folder" And sTemp(1) = sID Then
                    ' TreeNodeRet is written only on a match, so a False result leaves the
                    ' caller's variable as it was.
                    TreeNodeRet = tnd
                    Return True
                End If
            End If
        Next

        ' Folders without children are never matched or entered, because the ElseIf excludes
        ' Folder tags.
        Return False

    End Function

    '********************************************************************************
    ' 機能:該当するトレノードと同一のTagを持つノードを探します。
    '
    ' 返り値:Tagの一致するノード
    '
    ' 機能説明:
    '
    ' 備考:
    '********************************************************************************
    Private Function SearchNode2(ByVal nodeTop As TreeNode, ByVal nodeSearch As TreeNode, _
                                 ByRef NodeFind As TreeNode) As Boolean

        ' Searches the subtree under nodeTop for a node whose tag has the same kind and id as
        ' nodeSearch's tag. Unlike SearchNode, folders can be matched too.
        Dim tnodeTemp As TreeNode       'テンポラリTreeNode
        Dim sTemp() As String           'テンポラリ文字列
        Dim sTemp2() As String          'テンポラリ文字列

        sTemp = Split(nodeSearch.Tag, ":")
        If sTemp Is Nothing Then Exit Function

        For Each tnodeTemp In nodeTop.Nodes

            sTemp2 = Split(tnodeTemp.Tag, ":")
            If Not sTemp2 Is Nothing Then
                ' Both parts must agree, so a folder and a patient sharing an id number are told
                ' apart by the kind part.
                If sTemp(0) = sTemp2(0) And sTemp(1) = sTemp2(1) Then
                    NodeFind = tnodeTemp
                    Return True
                Else
                    ' A non-matching Folder with children is searched recursively; the first match
                    ' returns True up the chain.
                    If sTemp2(0) = "Folder" And tnodeTemp.GetNodeCount(True) <> 0 Then
                        If SearchNode2(tnodeTemp, nodeSearch, NodeFind) Then Return True
                    End If
                End If
            End If

        Next

    End Function



    '********************************************************************************
    ' 機能:患者情報一覧
    '
    ' 返り値:
    '
    ' 機能説明:
    '
    ' 備考:
    '********************************************************************************
    Private Function DspInfoPatient(ByVal tdata() As tPatient) As Boolean
        ' Shows only tdata(0), the first record, in the panel; any further elements are ignored.
        Dim bRet As Boolean = False
        Dim i As Integer

        i = 0

        '画面表示ラベル群
        lblPatientID.Text = tdata(i).ID
        ' These labels become the keys later used by UpdatePatientData, UpdateMeasMainData and the
        ' history queries.
        lblFolder.Text = tdata(i).FolderID

        '画面表示項目群
        txtKarte.Text = tdata(i).KarteNO
        txtLastName.Text = tdata(i).LastName
        txtFirstName.Text = tdata(i).FirstName

        ' Sex is used directly as the combo index, so the combo's item order must follow the
        ' stored codes 0, 1 and 2.
        cmbSex.SelectedIndex = tdata(i).Sex

        '誕生日
        Try
            ' A DateTimePicker throws when given a value outside its MinDate to MaxDate range. The
            ' message is shown, the picker keeps its previous date, and the remaining fields still
            ' load.
            dtpBirth.Value = tdata(i).Birthday
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, rm.GetString("C2"))
        End Try


        '体重/身長/住所/電話/保険/Mail/主治医
        txtWeight.Text = tdata(i).Weight
        txtHeight.Text = tdata(i).Height
        txtAddress.Text = tdata(i).Address
        txtPhone.Text = tdata(i).Phone
        txtInsurance.Text = tdata(i).Insurance
        txtEmail.Text = tdata(i).Email
        txtDoctor.Text = tdata(i).Doctor
        txtMedicine.Text = tdata(i).Medications
        txtComment1.Text = tdata(i).Comments1
        txtComment2.Text = tdata(i).Comments2

        '計測種
        If tdata(i).MeasMode = 0 Then
            ' MeasMode 0 means no measurement type, shown as an empty combo; otherwise the item
            ' equal to the stored value is selected.
            cmbID.SelectedIndex = -1
        Else
            cmbID.SelectedItem = tdata(i).MeasMode
        End If

        '関数が正常に処理された場合に"True"をリターン
        bRet = True

        ' Every run that completes returns True; the result carries no error information.
        Return bRet

    End Function

    '********************************************************************************
    ' 機能:選択された患者の記録一覧
    '
    ' 返り値:
    '
    ' 機能説明:
    '
    ' 備考:
    '********************************************************************************
    Private Function DspPatientMeas(ByVal sPatientID As String, _
                            Optional ByVal bRefresh As Boolean = False) As Boolean
        ' Reads the patient's MeasMain rows newest first into vasHistory, one sheet row per
        ' record. Tab page 2 is enabled exactly when at least one record exists. Returns False
        ' only when the query fails.
        Dim i As Long
        Dim lngRows As Long                 'レコード数
        Dim sReturn As String               'リターン値
        Dim tData() As tMeasMain            'データ(数m)
        Dim bRtn As Boolean = False         '処理結果


        'GET DATA FROM MEASMAIN
        If objDB.MeasMain.GetData("WHERE PatientID = " & sPatientID & " ORDER BY MeasDateTime DESC", _
                                  tData, lngRows, sReturn) = False Then
            'エラー処理
            MsgBox(sReturn, MsgBoxStyle.Critical, rm.GetString("C4"))
            ' On a query error, neither the tab state nor the sheet is changed.
            Exit Function
        End If

        '記録が存在する時
        If lngRows > 0 Then

            '時系列情報参照を許可
            tabPatient.TabPages(2).Enabled = True

        Else

            '時系列情報参照を禁止する
            tabPatient.TabPages(2).Enabled = False

        End If

        '▽液晶表示情報の設定

        Dim vas As FpSpread
        vas = vasHistory


        'ウィンドウ更新濃度対応
        vas.SuspendLayout()

        'VASのデータセット部分
        If bRefresh = False Then
            ' Without bRefresh, zeroing the count first drops all old rows before the sheet is
            ' resized to the new row count. With bRefresh, the count is left as it is and rows are
            ' overwritten from the top.
            vas.ActiveSheet.RowCount = 0
            vas.ActiveSheet.RowCount = lngRows
        End If


        For i = 0 To lngRows - 1
            'スプレッドの行の高さ
            vas.ActiveSheet.SetRowHeight(i, 18)
            vas.ActiveSheet.SetRowSizeable(i, False)

            ' Column 0 holds the display form of the date; the full form goes into column 7.
            vas.ActiveSheet.SetText(i, 0, ChgDateFormatToString2(tData(i).MeasDateTime, sLang, sArea, False))
            vas.ActiveSheet.SetText(i, 1, tData(i).MeasMach)
            vas.ActiveSheet.SetText(i, 2, tData(i).RiseTime)
            vas.ActiveSheet.SetText(i, 3, tData(i).BedTime)
            vas.ActiveSheet.SetValue(i, 4, tData(i).DataSelected)
            vas.ActiveSheet.SetText(i, 5, tData(i).ModeCSV)
            ' Column 6 holds the MeasMain record ID as text.
            vas.ActiveSheet.SetText(i, 6, CStr(tData(i).ID))
            ' Column 7 holds the full date that SetPersonAndData parses back with
            ' ChgDateFormatToDate using the same sLang and sArea.
            vas.ActiveSheet.SetText(i, 7, ChgDateFormatToString(tData(i).MeasDateTime, sLang, sArea, True, True, True))

            ' Column 8 holds "1" for the record flagged LastSelected and "0" otherwise; the loop
            ' below reads it back.
            vas.ActiveSheet.SetText(i, 8, CStr(IIf(tData(i).LastSelected = True, "1", "0")))
        Next

        '最後に選択された行をアクティブにする
        For i = 0 To vas.ActiveSheet.RowCount - 1
            ' The first row flagged "1" becomes active. If no row is flagged, the active row is
            ' left unchanged.
            If vas.ActiveSheet.GetText(i, 8) = "1" Then
                vas.ActiveSheet.ActiveRowIndex = i
                Exit For
            End If
        Next

        'ウィンドウ更新濃度対応
        vas.ResumeLayout()

        ' True even when the patient has no records, in which case the sheet has no rows after a
        ' non-refresh load.
        bRtn = True


        Return bRtn

    End Function

    '********************************************************************************
    ' 機能:
    '
    ' 返り値:
    '
    ' 機能説明:
    '
    ' 備考:
    '********************************************************************************
    Public Function DspInfoPatientAll(ByVal sFolderID As String, _
                                      Optional ByVal bRefresh As Boolean = False) _
                                      As Boolean
        ' Fills vasPatient with the patients of folder sFolderID, ordered by KarteNO. Each row
        ' shows the name in the language's order, the KarteNO, a sex label and the age from CalAge
        ' against the current time. Returns True only when at least one patient was listed.
        Dim bRtn As Boolean = False       '処理結果
        Dim i As Long                       '汎用カウンタ
        Dim sLNm As String                  '名前(言語方式)
        Dim vas As FpSpread
        Dim lngRows As Long                 'レコード数
        Dim sReturn As String               'リターン値
        Dim tData() As tPatient             'データ(数人)

        'GET DATA FROM PATIENT
        If objDB.Patient.GetData("WHERE FolderID = " & sFolderID & " ORDER BY KarteNO", _
                                 tData, lngRows, sReturn) = False Then
            'エラー処理
            MsgBox(sReturn, MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Function
        End If

        vas = vasPatient
        With vas
            ' Without bRefresh, the sheet is emptied first, so an empty folder shows no rows. With
            ' bRefresh and no patients, the existing rows stay on screen.
            If bRefresh = False Then .ActiveSheet.RowCount = 0
        End With

        '患者が存在する時
        If lngRows <> 0 Then

            'VASのデータセット部分
            vas = vasPatient

            'ウィンドウ更新濃度対応
            vas.SuspendLayout()
            ' The row count comes from the array's upper bound, so every returned record gets a
            ' row.
            vas.ActiveSheet.RowCount = UBound(tData) + 1

            For i = 0 To UBound(tData)

                'スプレッドの行の高さ
                vas.ActiveSheet.SetRowHeight(i, 18)
                vas.ActiveSheet.SetRowSizeable(i, False)

                '名前
                sLNm = sLang
                Select Case sLNm
                    Case "ja", "zh"
                        vas.ActiveSheet.SetText(i, 0, tData(i).LastName & " " & tData(i).FirstName)

                    Case Else
                        vas.ActiveSheet.SetText(i, 0, tData(i).FirstName & " " & tData(i).LastName)

                End Select

                'カルテNO
                vas.ActiveSheet.SetText(i, 1, tData(i).KarteNO)

                ' Codes 0, 1 and 2 map to blank, the female label and the male label; any other
                ' code leaves column 2 as it was.
                Select Case tData(i).Sex

                    Case 0
                        '性別：未指定
                        vas.ActiveSheet.SetText(i, 2, "")

                    Case 1
                        '性別：女性
                        vas.ActiveSheet.SetText(i, 2, rm.GetString("L2057"))


                    Case 2
                        '性別：男性
                        vas.ActiveSheet.SetText(i, 2, rm.GetString("L2040"))

                End Select

                '年齢
                vas.ActiveSheet.SetText(i, 3, CalAge(tData(i).Birthday, Now))

            Next

            'ウィンドウ更新濃度対応
            vas.ResumeLayout()

            ' An empty folder returns False even though the query succeeded.
            bRtn = True

        End If

        Return bRtn

    End Function

    '********************************************************************************
    ' 機能:患者削除
    '
    ' 返り値:
    '
    ' 機能説明:
    '
    ' 備考:
    '********************************************************************************
    Private Function DeletePatient() As Boolean
        ' Deletes the patient in the active vasPatient row, identified by the KarteNO in column 1
        ' rather than by ID, after an OK/Cancel prompt. It then clears the panel, rebuilds the
        ' tree and removes the row from the sheet.
        Dim bRtn As Boolean = False         '処理結果
        Dim sReturn As String               'リターン値
        Dim sKarteNO As String              'カルテNO

        'vas
        If vasPatient.ActiveSheet.RowCount = 0 Then
            ' With an empty sheet there is no active row to read, so False is returned before
            ' anything is shown.
            DeletePatient = False
            Exit Function
        End If

        With vasPatient

            'カルテNOを取得する
            sKarteNO = .ActiveSheet.GetText(.ActiveSheet.ActiveRowIndex, 1)

            'カルテNOがなければ中止
            If sKarteNO Is Nothing Or sKarteNO = "" Then
                MsgBox(rm.GetString("M1089"), MsgBoxStyle.Critical, rm.GetString("C2"))
                ' A blank KarteNO cannot identify a record; the jump to DeletePatient_Err returns
                ' the default False.
                GoTo DeletePatient_Err
            End If

        End With

        '確認メッセージ
        If MsgBox(rm.GetString("M1036"), _
          MsgBoxStyle.Question + MsgBoxStyle.OKCancel, _
          rm.GetString("C1")) = MsgBoxResult.Cancel Then

            ' Cancel leaves the database, the tree and the sheet untouched.
            GoTo DeletePatient_Err
        End If

        'DELETE DATA
        If objDB.Patient.DeleteRecord("", sKarteNO, "", "", sReturn) = False Then
            'エラー処理
            MsgBox(sReturn, MsgBoxStyle.Critical, rm.GetString("C4"))
            ' If the delete fails, the panel, tree and sheet are left as they were and False is
            ' returned.
            Exit Function
        End If

        ' The panel is cleared first, then the folders and then the members are rebuilt in
        ' trvGroup, and the whole tree is expanded.
        ClearPatientInfo()

        '再表示
        Call SetTrvGroupFolder(trvGroup, imgLstTree)
        Call SetTrvGroupMembar(trvGroup, imgLstTree)

        trvGroup.ExpandAll()

        'vasにオブジェクトを取得
        With vasPatient
            '選択されているものを削除する
            .ActiveSheet.RemoveRows(.ActiveSheet.ActiveRowIndex, 1)
        End With


        '正常終了
        bRtn = True


        Return bRtn

' This label is reached only by GoTo; a successful run returns above it, so falling through here
' returns False.
DeletePatient_Err:
        'エラー終了

    End Function

#End Region

End Class
