' Keeps one hospital record in step with the form. On load it reads the stored rows through
' modMain.objDB.Hospital and shows the first one. When the user saves, RecordCount counts the rows
' already stored, and btnEntry_Click uses that count to insert, update, or delete and then insert.
' The main form's reference in fmHospital is cleared when this form closes.
Imports ControlDB

Public Class frmHospital

    ''' <summary>
    ''' Filled once at load. Only element 0 is shown, and saving builds fresh values from the text
    ''' boxes instead of reading this array.
    ''' </summary>
    Private tData() As clsHospital.tHospital

	Public Sub New()
		MyBase.New()

		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()

		'InitializeComponent() 呼び出しの後で初期化処理を追加します。

	End Sub

    'Windowsイベントを上書き
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' &H112 with &HF060 is the system close command (title-bar X, Alt+F4, system menu). Style
        ' 33 gives OK/Cancel with a question icon, and Cancel returns before MyBase.WndProc so the
        ' form stays open.
        If m.Msg() = &H112 And m.WParam.ToInt32 = &HF060 Then
            If MsgBox(modMain.rm.GetString("M1033"), 33, modMain.rm.GetString("C1")) = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    'ロード時
    Private Sub frmHospital_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        If GetData(tData) Then
            ' GetData can succeed and still leave the array Nothing when no rows exist, so the
            ' text boxes then stay empty.
            If Not tData Is Nothing Then
                Call DspData(tData(0))
            End If
        End If

        ' Users with authority below 20 can view the record but cannot save it.
        If modMain.Authority < 20 Then
            btnEntry.Enabled = False
        End If

        Me.Cursor = Cursors.Default
    End Sub

    'クローズ時
    Private Sub frmHospital_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Clearing the shared reference lets the next request create a new form instead of reusing
        ' a disposed one.
        fmHospital = Nothing

    End Sub

    '終了ボタン
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    'キー入力チェック制御(数値のみ)
    Private Sub txtPhone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPhone.KeyPress
        Call modMain.ChkKeyPressPhone(e)
    End Sub

    '登録ボタン処理　追加
    Private Sub btnEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEntry.Click
        Dim lngCnt As Long

        If MsgBox(modMain.rm.GetString("M1048"), 33, modMain.rm.GetString("C1")) = MsgBoxResult.Cancel Then
            Exit Sub
        End If

        If RecordCount(lngCnt) = False Then
            Exit Sub
        End If

        ' If RecordCount finds 0 rows, a row is inserted; 1 row is updated in place; 3 rows, for
        ' example, fall to Case Is >= 2, where InsertData runs only if DeleteData succeeds.
        Select Case lngCnt
            Case 0
                Call InsertData()
            Case 1
                Call UpdateData()
            Case Is >= 2
                If DeleteData() Then
                    InsertData()
                End If
        End Select
    End Sub

    'データの取得
    Private Function GetData(ByRef tData() As clsHospital.tHospital) As Boolean
        Dim blnRtn As Boolean = False
        Dim lngCnt As Long
        Dim strErr As String

        ' On failure the call fills strErr, which is shown as a critical message.
        If modMain.objDB.Hospital.GetData(tData, lngCnt, strErr) Then
            blnRtn = True
        Else
            MsgBox(strErr, MsgBoxStyle.Critical, modMain.rm.GetString("C4"))
        End If

        Return (blnRtn)
    End Function

    '画面に表示
    Private Function DspData(ByRef tData As clsHospital.tHospital) As Boolean
        Dim blnRtn As Boolean = False

        txtNameLast.Text = tData.LastName
        txtNameFirst.Text = tData.FirstName
        txtHospitalName.Text = tData.CompanyName
        txtAddress.Text = tData.Address
        txtPhone.Text = tData.Phone
        txtEmail.Text = tData.Email
        blnRtn = True

        Return (blnRtn)
    End Function

    '追加
    Private Function InsertData() As Boolean
        Dim blnRtn As Boolean = False
        Dim strErr As String
        Dim tData As clsHospital.tHospital

        ' Names, hospital name and address are trimmed, but phone and email are stored exactly as
        ' typed.
        tData.FirstName = txtNameFirst.Text.Trim
        tData.LastName = txtNameLast.Text.Trim
        tData.CompanyName = txtHospitalName.Text.Trim
        tData.Address = txtAddress.Text.Trim
        tData.Phone = txtPhone.Text
        tData.Email = txtEmail.Text

        If objDB.Hospital.InsertRecord(tData, strErr) Then
            blnRtn = True
        Else
            MsgBox(strErr, MsgBoxStyle.Critical, modMain.rm.GetString("C4"))
        End If

        Return (blnRtn)
    End Function

    '更新
    Private Function UpdateData() As Boolean
        Dim blnRtn As Boolean = False
        Dim strErr As String
        Dim tData As clsHospital.tHospital

        tData.FirstName = txtNameFirst.Text.Trim
        tData.LastName = txtNameLast.Text.Trim
        tData.CompanyName = txtHospitalName.Text.Trim
        tData.Address = txtAddress.Text.Trim
        tData.Phone = txtPhone.Text
        tData.Email = txtEmail.Text

        If objDB.Hospital.UpdateRecord(tData, strErr) Then
            blnRtn = True
        Else
            MsgBox(strErr, MsgBoxStyle.Critical, modMain.rm.GetString("C4"))
        End If

        Return (blnRtn)
    End Function

    '削除
    Private Function DeleteData() As Boolean
        Dim blnRtn As Boolean = False
        Dim strErr As String

        ' DeleteRecord takes no key or filter, only the error string.
        If objDB.Hospital.DeleteRecord(strErr) Then
            blnRtn = True
        Else
            MsgBox(strErr, MsgBoxStyle.Critical, modMain.rm.GetString("C4"))
        End If

        Return (blnRtn)
    End Function

    'レコード数の取得
    Private Function RecordCount(ByRef lnCnt As Long) As Boolean
        Dim strErr As String
        Dim Rtn As Boolean = False

        ' Reset first so a failed recordset still leaves the caller a count of zero.
        lnCnt = 0

        If objDB.Hospital.CreateRecordSet("", strErr) = False Then
            MsgBox(strErr, MsgBoxStyle.Critical, modMain.rm.GetString("C4"))
            Return (Rtn)
        End If

        ' Rows are counted by reading each one through, since no count is asked of the database.
        Do While objDB.Hospital.Read("")
            lnCnt += 1
        Loop

        ' The reader is closed before btnEntry_Click goes on to insert, update or delete.
        objDB.Hospital.CloseReader("")

        Rtn = True

        Return (Rtn)
    End Function
End Class
