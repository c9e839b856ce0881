' Lets a user view and change the stored display language and region. On load, the form reads the
' saved language from objDB.SetLang, checks the matching radio button and disables some of the
' other options. OK replaces the stored record through a delete followed by an insert, but only
' when Authority is 20 or more. Clicks on the form body arm tmrChg, and enough clicks before it
' ticks toggle whether the French and Spanish options are enabled.
Option Strict Off
Option Explicit On

Public Class frmSelLang
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True from the first form click until tmrChg ticks; it marks the window in which further
    ''' clicks are counted.
    ''' </summary>
    Private bChgAct As Boolean = False          '' チェンジ実行中用
    ''' <summary>
    ''' Counts the clicks that follow the first one within the same timer window.
    ''' </summary>
    Private ngCnt As Integer                    '' チェンジボタン間違い回数

#Region " フォームのロード "
    Private Sub frmSelLang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim wsql As String
        Dim wLang As String

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        '' 権限が閲覧者の場合、Disabled
        If (Authority < 20) Then grpBoxLang.Enabled = False

        '' データをリードして、表示する
        If Not (objDB.SetLang.CreateRecordSet("", wsql)) Then       '' リード成功？
            '' 失敗した場合

            MsgBox(wsql, MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, rm.GetString("C3"))
        Else
            ''成功した場合
            Do While (objDB.SetLang.Read())           '' データが有れば、
                ' Each record overwrites wLang, so the last record read decides which option is
                ' shown.
                wLang = objDB.SetLang.LangKind
            Loop
            '' 表示する
            Select Case wLang
                ' Each language checks its own button and disables options that are not offered
                ' for it; French and Spanish only lock out Japanese.
                Case "ja"       '' 日本語
                    rdbLang1.Checked = True
                    rdbLang4.Enabled = False
                    rdbLang5.Enabled = False
                    rdbLang6.Enabled = False
                Case "en"       '' 英語
                    ' English uses sArea to pick the variant: "US" checks rdbLang2, and any other
                    ' area checks rdbLang3.
                    Select Case sArea
                        Case "US"       '' アメリカ用
                            rdbLang2.Checked = True
                        Case Else       '' その他の場合、イギリス 
                            rdbLang3.Checked = True
                    End Select
                    rdbLang1.Enabled = False
                    rdbLang4.Enabled = False
                    rdbLang5.Enabled = False
                Case "fr"       '' フランス語
                    rdbLang4.Checked = True
                    rdbLang1.Enabled = False
                Case "es"       '' スペイン語
                    rdbLang5.Checked = True
                    rdbLang1.Enabled = False
                Case "zh"       '' 中国語
                    rdbLang6.Checked = True
                    rdbLang1.Enabled = False
                    rdbLang4.Enabled = False
                    rdbLang5.Enabled = False
            End Select
            objDB.SetLang.CloseReader()
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
#End Region

#Region " フォームのクローズ "
	Private Sub frmSelLang_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
		fmSelLang = Nothing
	End Sub
#End Region

#Region " OKボタン押下 "
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
		Dim WSQL As String
        Dim wLang As String
        Dim wRgn As String

        ' Below 20 nothing is written, and the form just closes.
        If (Authority >= 20) Then
            ' The checks run in order, so the last checked button in this list sets wLang and
            ' wRgn.
            If (rdbLang1.Checked = True) Then       '' 日本語
                wLang = "ja" : wRgn = "JP"
            End If
            If (rdbLang2.Checked = True) Then       '' 英語（アメリカ用）
                wLang = "en" : wRgn = "US"
            End If
            If (rdbLang3.Checked = True) Then       '' 英語（イギリス用）
                wLang = "en" : wRgn = "GB"
            End If
            If (rdbLang4.Checked = True) Then       '' フランス語
                wLang = "fr" : wRgn = "FR"
            End If
            If (rdbLang5.Checked = True) Then       '' スペイン語
                wLang = "es" : wRgn = "ES"
            End If
            If (rdbLang6.Checked = True) Then       '' 中国語
                wLang = "zh" : wRgn = "CN"
            End If
            ' With no option checked, wLang stays Nothing, and the form closes without touching
            ' the stored setting.
            If (wLang Is Nothing) Then               '' 言語未選択の場合、登録しない
                Me.Close()
                Exit Sub
            End If
            ' Old rows are deleted before the insert, so only the new pair remains. On failure,
            ' WSQL holds the message that is shown, and the form stays open.
            If Not (objDB.SetLang.DeleteRecord(WSQL)) Then        ''登録処理
                MsgBox(WSQL, MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, rm.GetString("C3"))
                Exit Sub
            End If
            If Not (objDB.SetLang.InsertRecord(wLang, wRgn, WSQL)) Then        ''登録処理
                MsgBox(WSQL, MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, rm.GetString("C3"))
                Exit Sub
            End If
            ' Confirms success; the form then closes below.
            MsgBox(rm.GetString("M1038"), MsgBoxStyle.OKOnly Or MsgBoxStyle.Information, rm.GetString("C1"))
        End If
        Me.Close()                                  '' Formを閉じる
    End Sub
#End Region

#Region " チェンジボタンタイマー "
    Private Sub tmrChg_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrChg.Tick
        tmrChg.Enabled = False          '' タイマー停止
        bChgAct = False
        ' Example: one click arms the timer with ngCnt at 0; two more clicks before the tick make
        ' ngCnt 2, so options 4 and 5 flip their enabled state. Repeating the sequence flips them
        ' back. For "fr" or "es", nothing changes.
        If (ngCnt >= 2) Then            '' 2回以上間違った場合、
            Select Case sLang           '' 自語は表示せず、他のサポート言語のチェックする
                Case "ja"       '' 日本語
                    rdbLang4.Enabled = Not (rdbLang4.Enabled)
                    rdbLang5.Enabled = Not (rdbLang5.Enabled)
                Case "en"       '' 英語
                    rdbLang4.Enabled = Not (rdbLang4.Enabled)
                    rdbLang5.Enabled = Not (rdbLang5.Enabled)
                Case "fr"       '' フランス語
                Case "es"       '' スペイン語
                Case "zh"       '' 中国語
                    rdbLang4.Enabled = Not (rdbLang4.Enabled)
                    rdbLang5.Enabled = Not (rdbLang5.Enabled)
            End Select
        End If
    End Sub
#End Region

#Region " チェンジボタン押下 "
    Private Sub frmSelLang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        ' The first click starts a new window and resets the count; later clicks only add to it
        ' until the tick clears bChgAct.
        If (bChgAct = False) Then
            bChgAct = True
            ngCnt = 0
            tmrChg.Enabled = True
        Else
            ngCnt = ngCnt + 1
        End If
    End Sub
#End Region

End Class
