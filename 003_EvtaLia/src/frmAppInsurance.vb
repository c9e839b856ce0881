' Loads one patient's measurement records and the report options, then passes them to
' clsPrintInsurance to print the report. Load, and ReDraw when called from outside, both run
' DspInitData. It reads graph standard values, hospital, patient, main measurement rows and two
' sets of sub rows into the form's arrays. It also fills the wake and bed time combo boxes and
' sizes the two period scroll bars from the hour span of the data. Radio buttons set three option
' flags, and the scroll bars shift the period start and length labels. SetPatientID and SetDataID
' must be assigned before the form loads, because DspInitData builds its queries from them.
Imports ControlDB

Public Class frmAppInsurance
    Inherits System.Windows.Forms.Form

#Region " 定数宣言 "
    
#End Region

#Region " メンバー変数 "
    ''' <summary>
    ''' Appended directly to the patient WHERE clause in DspInitData, so it must be set through
    ''' SetPatientID before Load or ReDraw runs.
    ''' </summary>
    Private _PatientID As Long                          ' 患者マスタＩＤ
    ''' <summary>
    ''' Handed to MakeConditionMain and MakeConditionForSub to build the main and sub measurement
    ''' queries.
    ''' </summary>
    Private _DataID() As String                          ' 測定メインID
    ' --- 対象データの選別 ---------------------------------------------------
    Private _bRjtOneHour As Boolean = True              ' 最初の１時間を除外する
    ''' <summary>
    ''' Switched by rdBtnData1 and rdBtnData2, and passed to the print call unchanged.
    ''' </summary>
    Private _bRjtOneData As Boolean = True              ' 収縮期血圧、拡張期血圧、脈圧のうちひとつでも満たさない測定値は除外する
    ''' <summary>
    ''' Switched by rdBtnDiv1 and rdBtnDiv2; True enables grpBoxFix1 and False enables grpBoxFix2.
    ''' </summary>
    Private _bAdjustTime As Boolean = True              ' 起床・就寝時刻に合わせる

    ''' <summary>
    ''' btnReport_Click replaces this with a fresh instance before each print and sets it to Nothing
    ''' afterwards.
    ''' </summary>
    Private objPrint As clsPrintInsurance = New clsPrintInsurance

#Region "利用構造体"

    ''' <summary>
    ''' Filled in MeasDateTime order, so the last element is the newest record; its RiseTime and
    ''' BedTime seed the time combo boxes.
    ''' </summary>
    Private tMeasMain() As clsMeasMain.tMeasMain
    ''' <summary>
    ''' Holds only sub rows with Exclude = False, in MeasDateTime order; its first and last elements
    ''' define the selectable period.
    ''' </summary>
    Private tMeasSubG() As clsMeasSub.tMeasSub
    ''' <summary>
    ''' Holds every sub row, excluded ones included, in ID order; it is only passed on to the print
    ''' call.
    ''' </summary>
    Private tMeasSubC() As clsMeasSub.tMeasSub
    ''' <summary>
    ''' DspInitData accepts exactly one matching row, and element 0 is printed.
    ''' </summary>
    Private tPatient() As clsPatient.tPatient
    ''' <summary>
    ''' Always has at least one element after a successful load, because an empty result is replaced
    ''' by one default entry; only element 0 is printed.
    ''' </summary>
    Private tHospital() As clsHospital.tHospital
    ''' <summary>
    ''' DspInitData requires exactly one graph standard row and stops otherwise.
    ''' </summary>
    Private tGraphStd As clsGraphStdVal.tGraphStdVal

#End Region

#End Region

#Region " 外部参照用プロパティ定義 "
    '------------------------------------------------------------------------------
    '   機能　：　患者マスタIDの設定
    '
    '   戻り値　：なし
    '
    '   機能説明　：　患者マスタIDの設定を行う
    '
    '   備考　：　
    '------------------------------------------------------------------------------
    Public WriteOnly Property SetPatientID() As Object
        Set(ByVal Value As Object)
            ' CType raises an exception if the value cannot convert to Long.
            _PatientID = CType(Value, Long)
        End Set
    End Property

    '------------------------------------------------------------------------------
    '   機能　：　測定メインIDの設定
    '
    '   戻り値　：なし
    '
    '   機能説明　：　測定メインIDの設定を行う
    '
    '   備考　：　
    '------------------------------------------------------------------------------
    Public WriteOnly Property SetDataID() As String()
        Set(ByVal Value As String())
            ' The caller's array reference is stored as given; each later DspInitData call queries
            ' with its current contents.
            _DataID = Value
        End Set
    End Property

#End Region

#Region " 再表示リクエストの処理(外部操作用) "
    '------------------------------------------------------------------------------
    '   機能  ：　再表示
    '
    '   戻り値  ：　False
    '
    '   機能説明　：　条件項目設定処理と対象データ選択
    '
    '   備考  ：　
    '------------------------------------------------------------------------------
    Public Function ReDraw() As Boolean

        ' Returns without assigning a result, so the caller always gets False. The period controls
        ' are first put back into a state that matches rdBtnArea2 before the data is reloaded.
        Try
            ' --- 対象期間 ---------------------------------------------------------
            lblDateTimeA.Enabled = rdBtnArea2.Checked
            lblSectionA.Enabled = rdBtnArea2.Checked
            hslBar1A.Enabled = rdBtnArea2.Checked
            hslBar2A.Enabled = rdBtnArea2.Checked
            ' Moving the start bar back to its minimum can raise hslBar1A_ValueChanged with the
            ' old _nBeforeVal. _nBeforeVal is synchronised afterwards so the next user move is
            ' measured from the minimum.
            hslBar1A.Value = hslBar1A.Minimum
            _nBeforeVal = hslBar1A.Value

            ' The four label texts are passed ByRef as properties. VB copies the returned strings
            ' back into them only after DspInitData returns, so they must be cleared first; an
            ' early exit then leaves them blank.
            lblDataSta.Text = ""        ' データの最初の測定日時
            lblDataFin.Text = ""        ' データの最後の測定日時
            lblDateTimeA.Text = ""      ' 選択された対象期間の開始時間
            lblSectionA.Text = ""       ' 選択された対象期間の長さ

            ' Also selects the wake and bed time combo items, which the next two lines copy into
            ' the display labels.
            Call DspInitData(lblDataSta.Text, lblDataFin.Text, lblDateTimeA.Text, lblSectionA.Text, _
                             cmbWpHH, cmbWpMM, cmbSpHH, cmbSpMM)

            ' --- 起床時刻,就寝時刻 ------------------------------------------------
            '   上記にて cmbWpHH.Text,cmbWpMM.Text,cmbSpHH.Text,cmbSpMM.Text は設定済
            lblVal1.Text = cmbWpHH.Text & ":" & cmbWpMM.Text
            lblVal2.Text = cmbSpHH.Text & ":" & cmbSpMM.Text

        Catch ex As Exception
            ' The message is prefixed with the form and method name so the failing handler can be
            ' identified.
            MsgBox("frmAppIInsurance:ReDraw:" & ex.Message, 16, rm.GetString("C4"))
            Exit Function
        Finally
        End Try

    End Function
#End Region

#Region " フォームロード・フォームクローズ "

    '------------------------------------------------------------------------------
    '   機能　：　フォームロード処理
    '
    '   戻り値　：　なし
    '
    '   機能説明　：　初期化処理を行う
    '
    '   備考　：
    '------------------------------------------------------------------------------
    Private Sub frmAppInsurance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' --- 対象期間 ---------------------------------------------------------
        lblDateTimeA.Enabled = False
        ' The period start and length controls start disabled; only rdBtnArea2 turns them on.
        lblSectionA.Enabled = False
        hslBar1A.Enabled = False
        hslBar2A.Enabled = False

        lblDataSta.Text = ""        ' データの最初の測定日時
        lblDataFin.Text = ""        ' データの最後の測定日時
        lblDateTimeA.Text = ""      ' 選択された対象期間の開始時間
        lblSectionA.Text = ""       ' 選択された対象期間の長さ

        ' Same load sequence as ReDraw, except that the scroll bar position is not reset because
        ' the bars still hold their designer values.
        Call DspInitData(lblDataSta.Text, lblDataFin.Text, lblDateTimeA.Text, lblSectionA.Text, _
                         cmbWpHH, cmbWpMM, cmbSpHH, cmbSpMM)

        ' --- 起床時刻,就寝時刻 ------------------------------------------------
        '   上記にて cmbWpHH.Text,cmbWpMM.Text,cmbSpHH.Text,cmbSpMM.Text は設定済
        lblVal1.Text = cmbWpHH.Text & ":" & cmbWpMM.Text
        lblVal2.Text = cmbSpHH.Text & ":" & cmbSpMM.Text

    End Sub
    '------------------------------------------------------------------------------
    '   機能　：　フォームクローズ処理
    '
    '   戻り値　：　なし
    '
    '   機能説明　：　参照用変数を開放する
    '
    '   備考　：
    '------------------------------------------------------------------------------
    Private Sub frmAppInsurance_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        fmAppInsurance = Nothing
    End Sub

#End Region

#Region " 条件項目設定処理 "
    '------------------------------------------------------------------------------
    '   機能　：　印刷データの準備および条件項目の設定
    '
    '   戻り値  ：　True  --> 正常終了
    '               False --> 異常終了
    '
    '   機能説明　：　
    '
    '   備考　：
    '------------------------------------------------------------------------------
    Private Function DspInitData(ByRef sStaDate As String, _
                                 ByRef sEndDate As String, _
                                 ByRef sStaInterval As String, _
                                 ByRef sInterval As String, _
                                 ByRef cmbWpHH As ComboBox, _
                                 ByRef cmbWpMM As ComboBox, _
                                 ByRef cmbSpHH As ComboBox, _
                                 ByRef cmbSpMM As ComboBox) As Boolean

        ' Loads data in a fixed order and stops at the first failure. A failed read shows its
        ' message. An unexpected row count exits silently. Either way the result keeps the Boolean
        ' default of False. True is returned only after the scroll bars have been sized.
        Try

            Dim lngRow As Long
            Dim strMsg As String = ""

            ' --- グラフ基準値の取得 -----------------------------------------------
            If objDB.GraphStdVal.GetData(tGraphStd, lngRow, strMsg) = False Then
                MsgBox(strMsg, 16, rm.GetString("C4"))
                Exit Function
            End If

            ' Anything other than one graph standard row, including zero or duplicates, aborts the
            ' load.
            If lngRow <> 1 Then
                DspInitData = False
                Exit Function
            End If


            ' --- 病院情報の取得  --------------------------------------------------
            If objDB.Hospital.GetData(tHospital, lngRow, strMsg) = False Then
                MsgBox(strMsg, 16, rm.GetString("C4"))
                Exit Function
            End If

            ' ReDim to index 0 creates one empty hospital entry so that btnReport_Click can still
            ' pass tHospital(0).
            If lngRow = 0 Then
                ReDim tHospital(0)  ' 空セット
            End If

            ' --- 患者マスタより該当する患者情報を取得 ----------------------------
            If objDB.Patient.GetData("WHERE ID = " & _PatientID, tPatient, lngRow, strMsg) = False Then
                MsgBox(strMsg, 16, rm.GetString("C4"))
                Exit Function
            End If

            ' Zero or duplicate patients with this ID abort the load.
            If lngRow <> 1 Then
                DspInitData = False
                Exit Function
            End If

            ' --- 測定メインデータの取得 -------------------------------------------
            If objDB.MeasMain.GetData(MakeConditionMain(_DataID) & _
                                " ORDER BY MeasDateTime", tMeasMain, lngRow, strMsg) = False Then
                MsgBox(strMsg, 16, rm.GetString("C4"))
                Exit Function
            End If

            ' At least one main row is needed because the next step reads the element at UBound.
            If lngRow < 1 Then
                DspInitData = False
                Exit Function
            End If

            ' --- 測定時間帯 -------------------------------------------------------
            Dim wstr As String
            Dim strSepHH() As String

            ' メインデータの最後のデータより取得する
            wstr = tMeasMain(UBound(tMeasMain)).RiseTime

            ' A blank RiseTime leaves the combos unchanged. Otherwise the text is split on ":" and
            ' each combo selects its first item starting with that part; FindString gives -1 when
            ' nothing matches, which clears the selection.
            If wstr.Trim <> "" Then
                strSepHH = Split(wstr, ":")
                cmbWpHH.SelectedIndex = cmbWpHH.FindString(strSepHH(0))
                cmbWpMM.SelectedIndex = cmbWpMM.FindString(strSepHH(1))
            End If
            '------------------------------------------------------------------------------------------

            wstr = tMeasMain(UBound(tMeasMain)).BedTime

            ' BedTime is applied to the bed time combos by the same rule.
            If wstr.Trim <> "" Then
                strSepHH = Split(wstr, ":")
                cmbSpHH.SelectedIndex = cmbSpHH.FindString(strSepHH(0))
                cmbSpMM.SelectedIndex = cmbSpMM.FindString(strSepHH(1))
            End If

            ' --- 測定サブデータの取得(除外データ無視) --------------------------------
            If objDB.MeasSub.GetData(MakeConditionForSub(_DataID) & " AND Exclude = False ORDER BY MeasDateTime", tMeasSubG, lngRow, strMsg) = False Then
                MsgBox(strMsg, 16, rm.GetString("C4"))
                Exit Function
            End If

            ' At least one non-excluded row is needed because its first and last timestamps define
            ' the period below.
            If lngRow < 1 Then
                DspInitData = False
                Exit Function
            End If

            ' --- 測定サブデータの取得 -----------------------------------------------------
            If objDB.MeasSub.GetData(MakeConditionForSub(_DataID) _
                             & " ORDER BY ID", tMeasSubC, lngRow, strMsg) = False Then
                MsgBox(strMsg, 16, rm.GetString("C4"))
                Exit Function
            End If

            ' The unfiltered set must also be non-empty, or the load stops.
            If lngRow < 1 Then
                DspInitData = False
                Exit Function
            End If

            ' --- 対象期間 ---------------------------------------------------------
            sStaDate = ChgDateFormatToString(tMeasSubG(LBound(tMeasSubG)).MeasDateTime, sLang, sArea, True, True, False)
            sEndDate = ChgDateFormatToString(tMeasSubG(UBound(tMeasSubG)).MeasDateTime, sLang, sArea, True, True, False)

            ' --- 対象期間はじめの時間 ---------------------------------------------
            '       データは１時間毎にもとめられるので分は切り捨て
            Dim dTime As Date
            ' Only the minute count is subtracted, so 10:47:30 becomes 10:00:30; the seconds are
            ' kept.
            dTime = DateAdd(DateInterval.Minute, -CType(tMeasSubG(LBound(tMeasSubG)).MeasDateTime.Minute, Double), tMeasSubG(LBound(tMeasSubG)).MeasDateTime)
            sStaInterval = ChgDateFormatToString(dTime, sLang, sArea, True, True, False)

            ' --- 対象期間 ---------------------------------------------------------
            '       データの測定時間を考慮
            '       最初のデータは分秒を切り捨て、最後のデータは分秒があれば次の時間へ切り上げ
            Dim dStaTime As Date
            Dim dEndTime As Date
            Dim iHm1 As Integer

            ' Example: first row 10:47:30 becomes 10:00:00.
            dStaTime = tMeasSubG(LBound(tMeasSubG)).MeasDateTime
            dEndTime = tMeasSubG(UBound(tMeasSubG)).MeasDateTime

            dStaTime = DateAdd(DateInterval.Minute, -dStaTime.Minute, dStaTime)
            dStaTime = DateAdd(DateInterval.Second, -dStaTime.Second, dStaTime)

            ' A last row of 18:05:00 is pushed to 19:05:00 and then trimmed to 19:00:00. A last
            ' row at exactly 18:00:00 stays at 18:00:00.
            If dEndTime.Minute <> 0 Or dEndTime.Second <> 0 Then
                dEndTime = DateAdd(DateInterval.Hour, 1, dEndTime)
            End If
            dEndTime = DateAdd(DateInterval.Minute, -dEndTime.Minute, dEndTime)
            dEndTime = DateAdd(DateInterval.Second, -dEndTime.Second, dEndTime)

            ' Both ends now fall on the hour, so DateDiff gives whole hours: 10:00 to 19:00 gives
            ' 9.
            iHm1 = CInt(DateDiff(DateInterval.Hour, dStaTime, dEndTime))

            sInterval = iHm1.ToString

            ' --- スクロールバーの設定 ---------------------------------------------
            hslBar1A.Minimum = 0
            ' With iHm1 = 9, the start offset runs 0 to 8 hours and the length runs 1 to 9. Offset
            ' plus length therefore never needs to pass the end of the span.
            hslBar1A.Maximum = iHm1 - 1         ' ０時間目は除く

            hslBar2A.Minimum = 1
            hslBar2A.Maximum = iHm1
            ' The full span is selected at first. The length label set by hslBar2A_ValueChanged
            ' and the copied-back sInterval both equal iHm1.
            hslBar2A.Value = iHm1

            DspInitData = True

        Catch ex As Exception
            MsgBox("frmAppIInsurance:DspInitData:" & ex.Message, 16, rm.GetString("C4"))
        Finally
        End Try

    End Function
#End Region

#Region " ユーザーコントロールイベント処理 "

    '------------------------------------------------------------------------------
    '   機能　：　対象期間「最初の1時間のデータを除外する」ラジオボタンチェンジ処理
    '
    '   戻り値　：　なし
    '
    '   機能説明　：　対象期間ラジオボタンの状態遷移を処理する
    '
    '   備考　：　
    '------------------------------------------------------------------------------
    Private Sub rdBtnArea1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdBtnArea1.CheckedChanged

        ' CheckedChanged fires on both buttons of a pair, so each handler acts only when its own
        ' button becomes checked. Excluding the first hour and choosing a manual period are
        ' mutually exclusive.
        If rdBtnArea1.Checked = True Then
            _bRjtOneHour = True

            lblDateTimeA.Enabled = False
            lblSectionA.Enabled = False
            hslBar1A.Enabled = False
            hslBar2A.Enabled = False

        End If

    End Sub


    Private Sub rdBtnArea2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdBtnArea2.CheckedChanged
        ' Turning off first-hour exclusion enables manual selection of the period start and
        ' length.
        If rdBtnArea2.Checked = True Then
            _bRjtOneHour = False

            lblDateTimeA.Enabled = True
            lblSectionA.Enabled = True
            hslBar1A.Enabled = True
            hslBar2A.Enabled = True

        End If
    End Sub

    '------------------------------------------------------------------------------
    '   機能　：　対象データ「ひとつでも満たさない測定値は除外する」ラジオボタンチェンジ処理
    '
    '   戻り値　：　なし
    '
    '   機能説明　：　対象データラジオボタンの状態遷移を処理する
    '
    '   備考　：　
    '------------------------------------------------------------------------------
    Private Sub rdBtnData1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdBtnData1.CheckedChanged

        ' ListBox1 is usable only while incomplete measurements are excluded.
        If rdBtnData1.Checked = True Then
            _bRjtOneData = True
            ListBox1.Enabled = True
        End If

    End Sub

    Private Sub rdBtnData2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdBtnData2.CheckedChanged
        ' With exclusion off, ListBox1 is disabled.
        If rdBtnData2.Checked = True Then
            _bRjtOneData = False
            ListBox1.Enabled = False
        End If
    End Sub

    '------------------------------------------------------------------------------
    '   機能　：　昼間・夜間行動分離表示区分「起床・就寝時刻に合わせる」ラジオボタンチェンジ処理
    '
    '   戻り値　：　なし
    '
    '   機能説明　：　昼間・夜間行動分離表示区分「起床・就寝時刻に合わせる」ラジオボタンの状態遷移を処理する
    '
    '   備考　：　
    '------------------------------------------------------------------------------
    Private Sub rdBtnDiv1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdBtnDiv1.CheckedChanged

        ' grpBoxFix1 and grpBoxFix2 are enabled opposite to each other, following the flag.
        If rdBtnDiv1.Checked = True Then
            _bAdjustTime = True

            grpBoxFix1.Enabled = True
            grpBoxFix2.Enabled = False
        End If

    End Sub

    Private Sub rdBtnDiv2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdBtnDiv2.CheckedChanged

        ' The mirror case: fixed times enable grpBoxFix2 and disable grpBoxFix1.
        If rdBtnDiv2.Checked = True Then
            _bAdjustTime = False

            grpBoxFix2.Enabled = True
            grpBoxFix1.Enabled = False
        End If

    End Sub

    '------------------------------------------------------------------------------
    '   機能　：　対象期間「開始時間」スクロールバーチェンジ処理 データの日時を変更
    '
    '   戻り値　：　なし
    '
    '   機能説明　：　対象期間「開始時間」スクロールバーチェンジ処理 データの日時を変更する
    '
    '   備考　：　
    '------------------------------------------------------------------------------
    Private _nBeforeVal As Integer          ' 変更前のスクロールバーの値

    Private Sub hslBar1A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hslBar1A.ValueChanged

        ' The current start label is parsed back to a date and shifted by the change in bar
        ' position. Example: moving from 0 to 3 changes 10:00 to 13:00 and lowers hslBar2A.Maximum
        ' from 9 to 6. If parsing fails, for instance on an empty label, the Catch shows the error
        ' and _nBeforeVal is not updated.
        Try

            Dim dTime As Date
            Dim sysLang As String
            Dim lcidProvider As System.Globalization.CultureInfo

            ' Builds a culture name such as language plus "-" plus area, or the language alone
            ' when sArea is empty.
            sysLang = sLang & IIf(sArea <> "", "-" & sArea, "")

            lcidProvider = New System.Globalization.CultureInfo(sysLang, True)
            ' The format is the date pattern from ChgDateFormatNo followed by " HH:mm". It must
            ' match what ChgDateFormatToString writes into the label.
            dTime = System.DateTime.ParseExact(lblDateTimeA.Text, ChgDateFormatNo(sLang, sArea) & " HH:mm", lcidProvider, System.Globalization.DateTimeStyles.NoCurrentDateDefault)

            ' --- 日時 -------------------------------------------------------------
            dTime = DateAdd(DateInterval.Hour, CType(hslBar1A.Value - _nBeforeVal, Double), dTime)
            lblDateTimeA.Text = ChgDateFormatToString(dTime, sLang, sArea, True, True, False)

            ' --- 期間 -------------------------------------------------------------
            If hslBar1A.Value > _nBeforeVal Then
                hslBar2A.Maximum = hslBar2A.Maximum - (hslBar1A.Value - _nBeforeVal)
            End If
            If hslBar1A.Value < _nBeforeVal Then
                hslBar2A.Maximum = hslBar2A.Maximum + (_nBeforeVal - hslBar1A.Value)
            End If

            ' Saved so the next change is applied as a difference from this position.
            _nBeforeVal = hslBar1A.Value

        Catch ex As Exception
            MsgBox("frmAppIInsurance:hslBar1A_ValueChanged:" & ex.Message, 16, rm.GetString("C4"))
        Finally
        End Try
    End Sub
    '------------------------------------------------------------------------------
    '   機能　：　対象期間「期間」スクロールバーチェンジ処理 期間をコントロール
    '
    '   戻り値　：　なし
    '
    '   機能説明　：　対象期間「期間」スクロールバーチェンジ処理 期間をコントロール
    '
    '   備考　：　
    '------------------------------------------------------------------------------
    Private Sub hslBar2A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hslBar2A.ValueChanged

        ' The period length label shows the bar value in hours.
        lblSectionA.Text = CStr(hslBar2A.Value)


    End Sub

#End Region

#Region " ユーザーコントロールクリックイベント処理 "
    '------------------------------------------------------------------------------
    '   機能　：　レポート印刷ボタンクリック
    '
    '   戻り値  ：　なし
    '
    '   機能説明　：　グラフデータを印刷する
    '
    '   備考  ：　
    '------------------------------------------------------------------------------
    Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.Click
        ' Wake time is validated first, then bed time, then that the two differ. Each failed check
        ' shows a message and stops before anything is printed.
        Try

            ' --- エラー処理 -------------------------------------------------------
            If cmbWpHH.Text = "" Or cmbWpMM.Text = "" Then
                ' --- 起床時刻 -----------------------------------------------------
                If cmbWpHH.Text = "" Then
                    cmbWpHH.Focus()
                End If

                If cmbWpMM.Text = "" Then
                    cmbWpMM.Focus()
                End If

                MsgBox(rm.GetString("M1074"), 48 + MsgBoxStyle.OKOnly, rm.GetString("C2"))
                Exit Sub
            End If

            If cmbSpHH.Text = "" Or cmbSpMM.Text = "" Then
                ' --- 就寝時刻 -----------------------------------------------------
                If cmbSpHH.Text = "" Then
                    cmbSpHH.Focus()
                End If

                If cmbSpMM.Text = "" Then
                    cmbSpMM.Focus()
                End If

                MsgBox(rm.GetString("M1076"), 48 + MsgBoxStyle.OKOnly, rm.GetString("C2"))
                Exit Sub
            End If

            ' Identical wake and bed times, for example 07:00 and 07:00, are rejected.
            If cmbWpHH.Text = cmbSpHH.Text And cmbWpMM.Text = cmbSpMM.Text Then
                MsgBox(rm.GetString("M1105"), 48 + MsgBoxStyle.OKOnly, rm.GetString("C2"))
                Exit Sub
            End If

            ' --- 起床時刻,就寝時刻 ------------------------------------------------
            '   上記にて cmbWpHH.Text,cmbWpMM.Text,cmbSpHH.Text,cmbSpMM.Text は設定済
            lblVal1.Text = cmbWpHH.Text & ":" & cmbWpMM.Text
            lblVal2.Text = cmbSpHH.Text & ":" & cmbSpMM.Text

            ' Each print uses a new print object. The arrays and tHospital(0)/tPatient(0) must
            ' already have been loaded by DspInitData; otherwise the call fails inside the Catch.
            objPrint = New clsPrintInsurance

            If objPrint Is Nothing Then Exit Sub

            ' The period start and length are passed as their label texts, and the wake and bed
            ' times as "HH:MM" strings built from the combos.
            Call objPrint.PrintInsurance_Print(_bRjtOneHour, _
                                               _bRjtOneData, _
                                               _bAdjustTime, _
                                               tHospital(0), _
                                               tPatient(0), _
                                               tMeasMain, _
                                               tMeasSubG, _
                                               tMeasSubC, _
                                               tGraphStd, _
                                               lblDateTimeA.Text, _
                                               lblSectionA.Text, _
                                               cmbWpHH.Text & ":" & cmbWpMM.Text, _
                                               cmbSpHH.Text & ":" & cmbSpMM.Text)

            ' The instance is released once printing returns.
            objPrint = Nothing

        Catch ex As Exception
            MsgBox("frmAppIInsurance:btnReport_Click:" & ex.Message, 16, rm.GetString("C4"))
        Finally
        End Try

    End Sub

    '------------------------------------------------------------------------------
    '   機能　：　閉じるボタンクリック
    '
    '   戻り値  ：　なし
    '
    '   機能説明　：　終了
    '
    '   備考  ：　
    '------------------------------------------------------------------------------
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closing raises the Closed handler, which clears fmAppInsurance.
        Me.Close()
    End Sub
#End Region

#Region " コンボボックスロスフォーカス処理 "
    '起床時刻・就寝時刻
    Private Sub cmbWpHH_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbWpHH.LostFocus

        ' If the hour combo is on index 0, the minutes combo is forced to index 0. Any other
        ' non-empty hour forces it to index 1.
        If cmbWpHH.SelectedIndex = 0 Then
            cmbWpMM.SelectedIndex = 0
        Else
            If cmbWpHH.Text <> "" Then
                cmbWpMM.SelectedIndex = 1
            End If
        End If

        ' The wake label is cleared unless both parts are present.
        If cmbWpHH.Text = "" Or cmbWpMM.Text = "" Then
            lblVal1.Text = ""
            Exit Sub
        End If
        lblVal1.Text = cmbWpHH.Text & ":" & cmbWpMM.Text

    End Sub

    ''' <summary>
    ''' Editing only the minutes refreshes the wake label under the same both-parts rule.
    ''' </summary>
    Private Sub cmbWpMM_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbWpMM.LostFocus
        If cmbWpHH.Text = "" Or cmbWpMM.Text = "" Then
            lblVal1.Text = ""
            Exit Sub
        End If
        lblVal1.Text = cmbWpHH.Text & ":" & cmbWpMM.Text

    End Sub

    Private Sub cmbSpHH_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSpHH.LostFocus

        ' Same defaulting rule as the wake hour: hour index 0 sets minutes to index 0, and any
        ' other non-empty hour sets index 1.
        If cmbSpHH.SelectedIndex = 0 Then
            cmbSpMM.SelectedIndex = 0
        Else
            If cmbSpHH.Text <> "" Then
                cmbSpMM.SelectedIndex = 1
            End If
        End If

        ' The bed label is cleared unless both parts are present.
        If cmbSpHH.Text = "" Or cmbSpMM.Text = "" Then
            lblVal2.Text = ""
            Exit Sub
        End If

        lblVal2.Text = cmbSpHH.Text & ":" & cmbSpMM.Text

    End Sub
    Private Sub cmbSpMM_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSpMM.LostFocus
        ' Editing only the minutes refreshes the bed label under the same both-parts rule.
        If cmbSpHH.Text = "" Or cmbSpMM.Text = "" Then
            lblVal2.Text = ""
            Exit Sub
        End If

        lblVal2.Text = cmbSpHH.Text & ":" & cmbSpMM.Text
    End Sub
#End Region

End Class
