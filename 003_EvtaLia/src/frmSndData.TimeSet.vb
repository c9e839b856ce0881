' Runs the send-settings wizard of frmSndData. ChgTabPage switches the visible step, updates the
' progress icons and the Prev/Next buttons, and on the interval page calls SetPageControls to
' limit the measurement modes by recorder model. Time settings go into one of two spreads,
' vasTimeSet1 for TM-2430/TM-2431 and vasTimeSet2 for UA-767PC/UB-511USB. They are loaded either
' from the MeasModeSub table (SetTimeSetFromMaster, then ChgVasMode) or from values read from the
' device (ChgVasMode2, which feeds SetTimeSetVal row by row). ChkTimeSetOnSpread1 validates the
' spread, and SndSettingData sends clock, erase and alarm settings through the shared mABPM
' object, then closes and disposes it.
Imports ControlDB.clsMeasModeSub
Imports FarPoint.Win.Spread

Partial Public Class frmSndData
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes page lnIndex the only visible page, marks earlier wizard steps with the check icon and
    ''' the current step with the current icon, and sets the navigation buttons for that page. bBack
    ''' is read only for page 2. Any exception is logged with the method name and turns into a False
    ''' result.
    ''' </summary>
    Private Function ChgTabPage(ByVal lnIndex As Long, Optional ByVal bBack As Boolean = False, Optional ByVal bNotClear As Boolean = False) As Boolean

        'タブをページを変更する
        'Input:Long
        'Output:Boolean

        Dim ii As Long

        Try
            'すべてのページをクリア
            For ii = 0 To lnPageMax
                ' Hiding every page from 0 to lnPageMax before showing lnIndex guarantees a single
                ' visible page, whatever page was shown before.
                TabPageManager.ChangeTabPageVisible(ii, False)
            Next
            TabPageManager.ChangeTabPageVisible(lnIndex, True)

            'アイコンをクリア
            picCheck1.Image = Nothing
            picCheck2.Image = Nothing
            picCheck3.Image = Nothing
            picCheck4.Image = Nothing
            picCheck5.Image = Nothing
            picCheck6.Image = Nothing
            ' Icons are cumulative: for index 4, picCheck1 to picCheck3 get the check icon,
            ' picCheck4 gets the current icon and picCheck5/picCheck6 stay empty. Index 1 marks
            ' only picCheck1 as checked and shows no current icon.
            Select Case lnIndex

                'ページ数でアイコンを表示/非表示
                'SelectedIndex = 0 データの設定/送信:カレント
                'SelectedIndex = 1 データの受信/保存:チェック
                'SelectedIndex = 2 計測日時設定:カレント
                'SelectedIndex = 3 計測モード/顔ID設定:カレント
                'SelectedIndex = 4 測定間隔設定:カレント
                'SelectedIndex = 5 送信中:チェック
                'SelectedIndex = 6 送信完了:チェック

                Case 0
                    picCheck1.Image = icoCurrent.ToBitmap
                Case 1
                    picCheck1.Image = icoCheck.ToBitmap
                Case 2
                    picCheck1.Image = icoCheck.ToBitmap
                    picCheck2.Image = icoCurrent.ToBitmap
                Case 3
                    picCheck1.Image = icoCheck.ToBitmap
                    picCheck2.Image = icoCheck.ToBitmap
                    picCheck3.Image = icoCurrent.ToBitmap
                Case 4
                    picCheck1.Image = icoCheck.ToBitmap
                    picCheck2.Image = icoCheck.ToBitmap
                    picCheck3.Image = icoCheck.ToBitmap
                    picCheck4.Image = icoCurrent.ToBitmap
                Case 5
                    picCheck1.Image = icoCheck.ToBitmap
                    picCheck2.Image = icoCheck.ToBitmap
                    picCheck3.Image = icoCheck.ToBitmap
                    picCheck4.Image = icoCheck.ToBitmap
                    picCheck5.Image = icoCurrent.ToBitmap
                Case 6
                    picCheck1.Image = icoCheck.ToBitmap
                    picCheck2.Image = icoCheck.ToBitmap
                    picCheck3.Image = icoCheck.ToBitmap
                    picCheck4.Image = icoCheck.ToBitmap
                    picCheck5.Image = icoCheck.ToBitmap
                    picCheck6.Image = icoCurrent.ToBitmap
            End Select

            ' The Prev/Next state is set after the icons, per page. Pages 1 and 6 disable both
            ' buttons, so the user leaves them through other controls.
            Select Case lnIndex
                Case 0
                    'btnPrev,btnNext の活性・非活性制御
                    'SelectedIndex = 0 データの設定/送信:側面-カレント
                    btnPrev.Enabled = False
                    btnNext.Enabled = True
                Case 1
                    'btnPrev,btnNext の活性・非活性制御
                    'SelectedIndex = 1 データの受信/保存:チェック
                    btnPrev.Enabled = False
                    btnNext.Enabled = False

                ' When arriving forward (bBack False), the page is entered to start a send, so
                ' Prev and Next are locked, Cancel is enabled and Retry disabled. Returning with
                ' bBack True only enables Prev.
                Case 2
                    'btnPrev,btnNext の活性・非活性制御
                    'SelectedIndex = 2 計測日時設定:側面-カレント
                    If bBack Then
                        btnPrev.Enabled = True
                        btnNext.Enabled = False
                    Else
                        btnPrev.Enabled = False     '送信前に遷移を禁止
                        btnNext.Enabled = False
                        btnSndCancel.Enabled = True
                        btnSndRetry.Enabled = False
                    End If

                    'ページ切替時に遷移したページのイメージをセット
                    picImage.Image = Image.FromFile(Application.StartupPath & "/jpg/DataSnd.JPG")
                    ' Image.FromFile throws when the picture is missing under the startup path.
                    ' The Catch below then logs and the method returns False, after the page and
                    ' icons were already switched.
                    lblStatus.Text = rm.GetString("L2035")

                Case 3
                    'btnPrev,btnNext の活性・非活性制御
                    'SelectedIndex = 3 計測モード/顔ID設定:側面-カレント
                    btnPrev.Enabled = True
                    btnNext.Enabled = True

                Case 4
                    ' Runs before the button setup so that the mode radio buttons match the
                    ' selected model when the interval page appears.
                    SetPageControls()

                    'btnPrev,btnNext の活性・非活性制御
                    'SelectedIndex = 4 測定間隔設定:左部カレント
                    btnPrev.Enabled = True
                    btnNext.Enabled = True

                Case 5
                    'btnPrev,btnNext の活性・非活性制御
                    'SelectedIndex = 5 送信中:左部チェック
                    btnPrev.Enabled = True
                    btnNext.Enabled = False

                Case 6
                    'サブタイトル:送信完了
                    'btnPrev,btnNext の活性・非活性制御
                    'SelectedIndex = 6 送信完了:左部チェック
                    lblStatus2.Text = ""
                    btnPrev.Enabled = False
                    btnNext.Enabled = False

            End Select

            Return True

        Catch ex As Exception
            WriteLogFile("frmSndData:ChgTabPage:" & ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Enables or forces the measurement-mode radio buttons for the model in sAutoMach. It returns
    ''' True on every path.
    ''' </summary>
    Private Function SetPageControls() As Boolean

        'ページ移動ごとに該当ページのラベル,ボタン等の該当状況の変更を行う
        '変更OK:True

        Dim bRet As Boolean = False

        Select Case sAutoMach
            ' For these two models only mode 3 is allowed, so modes 1 and 2 are disabled and mode
            ' 3 is forced on.
            Case "UB-511USB", "UA-767PC"
                'UB-511の時はOne touch modeのみ
                rdBtnMode1.Enabled = False
                rdBtnMode2.Enabled = False
                rdBtnMode3.Checked = True
            Case Else
                '上以外の選択機種のとき活性
                rdBtnMode1.Enabled = True
                rdBtnMode2.Enabled = True
                rdBtnMode3.Enabled = True
                'どれもチェックされてないとき
                If Not rdBtnMode1.Checked And Not rdBtnMode2.Checked And Not rdBtnMode3.Checked Then
                    rdBtnMode1.Checked = True
                End If
        End Select

        bRet = True

        Return bRet

    End Function

    ''' <summary>
    ''' Fills the schedule spread for the chosen model from the MeasModeSub rows of the ID selected
    ''' in cmbID. It returns True only when the query succeeds and at least one row is found.
    ''' </summary>
    Private Function SetTimeSetFromMaster() As Boolean

        'データベーステーブルmeasureモデル,設定値を読込み、VAS へ設定する
        'Input:
        'Output:Boolean

        Dim Cnt As Long
        Dim sMsg As String
        Dim tData() As tMeasModeSub
        Dim iRet As Boolean = False

        ' Both spreads are cleared first, so no stale rows remain even when the query is skipped,
        ' fails or returns nothing.
        vasTimeSet1.ActiveSheet.ClearRange(0, 0, vasTimeSet1.ActiveSheet.RowCount, vasTimeSet1.ActiveSheet.ColumnCount, True)
        vasTimeSet2.ActiveSheet.ClearRange(0, 0, vasTimeSet2.ActiveSheet.RowCount, vasTimeSet2.ActiveSheet.ColumnCount, True)
        ' The query runs only with a mode selected and a numeric ID, because the ID text is
        ' inserted directly into the WHERE clause.
        If Not cmbMode.SelectedItem = "" AndAlso IsNumeric(cmbID.SelectedItem) Then
            ' Sorting by TimeStart makes spread row order equal time order. ChgVasMode maps array
            ' index ii straight to spread row ii.
            If objDB.MeasModeSub.GetData("WHERE ID = " & cmbID.SelectedItem & " ORDER BY TimeStart ASC", tData, Cnt, sMsg) Then
                If Not Cnt = 0 Then
                    ChgVasMode(sAutoMach, tData)
                    iRet = True
                End If
            End If
        End If
        Return iRet

    End Function

    ''' <summary>
    ''' Writes the tData rows into the spread for the model, one row per array element. It uses hour
    ''' plus interval for TM models and hour plus minute for UA-767PC/UB-511USB.
    ''' </summary>
    Private Function ChgVasMode(ByVal sAutoMach As String, ByVal tData() As tMeasModeSub) As Boolean

        'VAS にデータをセットする
        'Input:tMeasModeSub
        'Output:

        Dim ii As Integer
        Dim vasTmp As FpSpread
        Dim vcType As FarPoint.Win.Spread.Cell
        Dim fTmp As New Font("Microsoft Sans Serif", 10)

        ChgVasMode = False

        ' Only these four model strings select a spread. The With block below works on vasTmp.
        Select Case sAutoMach
            Case "TM-2431", "TM-2430"
                vasTmp = vasTimeSet1
            Case "UA-767PC", "UB-511USB"
                vasTmp = vasTimeSet2
        End Select

        'ＶＡＳ初期設定
        With vasTmp
            .SuspendLayout()

            .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)

            ' The loop runs over every spread row, not over the data. Rows beyond UBound(tData)
            ' stay blank but still get the font below.
            For ii = 0 To .ActiveSheet.RowCount - 1
                If Not tData Is Nothing Then
                    If ii <= UBound(tData) Then
                        .ActiveSheet.SetRowHeight(ii, 20)
                        .ActiveSheet.SetRowSizeable(ii, False)
                        Select Case sAutoMach
                            Case "TM-2431", "TM-2430"
                                .ActiveSheet.SetText(ii, 0, Format(tData(ii).TimeStart, "HH"))
                                ' An interval of 0 means no measurement in that period and is
                                ' shown as "OFF". A value of 30 is written as "30".
                                If tData(ii).TimeInterval = 0 Then
                                    .ActiveSheet.SetText(ii, 1, "OFF")
                                Else
                                    .ActiveSheet.SetText(ii, 1, tData(ii).TimeInterval)
                                End If
                                ' Past the first row, a 00:00 start with interval 0 marks an
                                ' unused slot and is shown blank. Row 0 at 00:00 with interval 0
                                ' keeps "00" and "OFF".
                                If ii <> 0 And (tData(ii).TimeStart.Hour = 0 And tData(ii).TimeInterval = 0) Then
                                    .ActiveSheet.SetText(ii, 0, "")
                                    .ActiveSheet.SetText(ii, 1, "")
                                End If
                                ' Only column 1 is unlocked, so the interval or minute stays
                                ' editable.
                                .ActiveSheet.Cells(ii, 1).Locked = False
                            Case "UA-767PC", "UB-511USB"
                                .ActiveSheet.SetText(ii, 0, Format(tData(ii).TimeStart, "HH"))
                                .ActiveSheet.SetText(ii, 1, Format(tData(ii).TimeStart, "mm"))
                                .ActiveSheet.Cells(ii, 1).Locked = False
                        End Select
                    End If
                End If

                ' Every row in both columns gets the 10-point font, filled or not.
                vcType = .ActiveSheet.Cells(ii, 0)
                vcType.Font = fTmp
                vcType = .ActiveSheet.Cells(ii, 1)
                vcType.Font = fTmp
            Next
            .ResumeLayout()

        End With

        ChgVasMode = True

    End Function

    ''' <summary>
    ''' Writes the schedule read from the recorder (TimeSet) into the model's spread. Values are
    ''' written only when TimeSet.nMode is 3; other modes leave the existing cell contents and only
    ''' reset the fonts.
    ''' </summary>
    Private Function ChgVasMode2(ByVal sAutoMach As String, ByVal TimeSet As CommABPM.clsABPM.tTimeSet) As Boolean

        Dim ii As Integer
        Dim vasTmp As FpSpread
        Dim bEnd As Boolean = False
        Dim vcType As FarPoint.Win.Spread.Cell
        Dim fTmp As New Font("Microsoft Sans Serif", 10)

        ChgVasMode2 = False

        Select Case sAutoMach
            Case "TM-2431", "TM-2430"
                vasTmp = vasTimeSet1
            Case "UA-767PC"
                vasTmp = vasTimeSet2
            Case "UB-511USB"
                vasTmp = vasTimeSet2
                ' For UB-511USB, mode 0 leaves the spread untouched and the function returns
                ' False.
                If TimeSet.nMode = 0 Then
                    Exit Function
                End If
        End Select

        'ＶＡＳ初期設定
        With vasTmp
            ' In mode 3 the spread is cleared first, so rows that SetTimeSetVal skips or blanks
            ' end up empty.
            .SuspendLayout()
            '選択機材が One touch mode の場合は VAS のデータクリア
            If TimeSet.nMode = 3 Then
                .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
            End If

            For ii = 0 To .ActiveSheet.RowCount - 1
                If TimeSet.nMode = 3 Then
                    Select Case ii
                        Case 0
                            ' Row 0 is sent with bMode True so SetTimeSetVal records its hour as
                            ' the reference hour. The shared ByRef bEnd then carries the
                            ' end-of-list state from row to row.
                            SetTimeSetVal(sAutoMach, vasTmp, ii, TimeSet.hour1, TimeSet.min1, bEnd, True)
                        Case 1
                            SetTimeSetVal(sAutoMach, vasTmp, ii, TimeSet.hour2, TimeSet.min2, bEnd)
                        Case 2
                            SetTimeSetVal(sAutoMach, vasTmp, ii, TimeSet.hour3, TimeSet.min3, bEnd)
                        Case 3
                            SetTimeSetVal(sAutoMach, vasTmp, ii, TimeSet.hour4, TimeSet.min4, bEnd)
                        Case 4
                            SetTimeSetVal(sAutoMach, vasTmp, ii, TimeSet.hour5, TimeSet.min5, bEnd)
                        Case 5
                            SetTimeSetVal(sAutoMach, vasTmp, ii, TimeSet.hour6, TimeSet.min6, bEnd)
                    End Select
                End If

                ' Fonts are reset for all rows even when nMode is not 3.
                vcType = .ActiveSheet.Cells(ii, 0)
                vcType.Font = fTmp
                vcType = .ActiveSheet.Cells(ii, 1)
                vcType.Font = fTmp
            Next
            .ResumeLayout()

        End With

        ChgVasMode2 = True

    End Function

    'Set data into Spread  from Meter
    '機器から取得した送信設定値を VAS にセットする
    Private Function SetTimeSetVal(ByVal AutoMach As String, ByVal vasTmp As FpSpread, ByVal nRow As Integer, ByVal nHour As Integer, ByVal nMin As Integer, ByRef bEnd As Boolean, Optional ByVal bMode As Boolean = False) As Boolean

        ' Static, so the hour from the row-0 call survives into the calls for rows 1 to 5. Row 0
        ' must therefore be written before the others.
        Static hr As Integer

        SetTimeSetVal = False

        'スプレッドに血圧計時間設定値を行単位でセット
        With vasTmp

            If bMode Then
                hr = nHour
            End If

            .ActiveSheet.SetRowHeight(nRow, 20)
            .ActiveSheet.SetRowSizeable(nRow, False)

            Select Case AutoMach
                Case "TM-2430", "TM-2431"
                    ' TM models show the hour in column 0 and the value in column 1, with 0 shown
                    ' as "OFF", as in ChgVasMode.
                    .ActiveSheet.SetText(nRow, 0, Format(nHour, "00"))
                    If nMin = 0 Then
                        .ActiveSheet.SetText(nRow, 1, "OFF")
                    Else
                        .ActiveSheet.SetText(nRow, 1, Format(nMin, ""))
                    End If
                    .ActiveSheet.Cells(nRow, 1).Locked = False

                    If Not bMode Then
                        '測定データ時間設定クリア終端ｾｯﾄ
                        If nHour = hr And nMin = 0 Then
                            .ActiveSheet.SetText(nRow, 0, "")
                            .ActiveSheet.SetText(nRow, 1, "")
                            .ActiveSheet.Cells(nRow, 1).Locked = True
                            bEnd = True
                        ElseIf bEnd Then
                            .ActiveSheet.SetText(nRow, 0, "")
                            .ActiveSheet.SetText(nRow, 1, "")
                            .ActiveSheet.Cells(nRow, 1).Locked = True
                        End If
                    End If

                Case "UA-767PC", "UB-511USB"
                    '不明時FF
                    If Not nHour = &HFF And Not nMin = &HFF Then
                        .ActiveSheet.SetText(nRow, 0, Format(nHour, "00"))
                        .ActiveSheet.SetText(nRow, 1, Format(nMin, "00"))
                        .ActiveSheet.Cells(nRow, 1).Locked = False
                    End If
            End Select

        End With
        SetTimeSetVal = True
    End Function

    ''' <summary>
    ''' Sends the chosen settings to the recorder in order: clock, data erase, and a timer clear for
    ''' UA-767PC. Then the alarm/time settings go to UA-767PC and TM models, while UB-511USB gets
    ''' only the clock and erase steps. The first failed command writes a status message and jumps
    ''' to EndRoutine, so later commands are not sent and the result stays False.
    ''' </summary>
    Private Function SndSettingData(ByVal sAutoMach As String) As Boolean

        '血圧計へのデータセット
        Dim isOneTouchMode As Boolean               'One Touch モードの選択チェック用
        Dim usDispOnOff As Boolean                  'データ転送時の結果表示のＯＰＥＮ／ＯＦＦを設定
        Dim usMeasNum As Integer
        Dim usMeasMode As Integer
        Dim stat As String
        Dim bRet As Boolean = False

        If mABPM Is Nothing Then Return False

        '日時変更を行う場合
        If cmbTime.SelectedIndex = 1 Then
            ' Index 1 of cmbTime means the recorder clock is set to the PC time at the moment of
            ' sending.
            If mABPM.SetMachTime(Now, stat) Then
                lblStatus2.Text = rm.GetString("L2039")
            Else
                lblStatus2.Text = rm.GetString("L2038")
                GoTo EndRoutine
            End If
            ' The pause spaces out consecutive device commands, and DoEvents lets lblStatus2
            ' repaint while the send runs on the UI thread.
            Sleep(100)
            Application.DoEvents()
        End If

        '測定データクリア
        If cmbClear.SelectedIndex = 1 Then
            If mABPM Is Nothing Then GoTo EndRoutine
            ' Index 1 of cmbClear erases the measurement data stored in the recorder.
            If mABPM.EraseData(stat) Then
                lblStatus2.Text = rm.GetString("L2050")
            Else
                lblStatus2.Text = rm.GetString("L2049")
                GoTo EndRoutine
            End If
            Sleep(100)
            Application.DoEvents()
        End If

        'UB-511USB の時は設定を行なわない
        Select Case sAutoMach
            Case "UA-767PC"
                If mABPM Is Nothing Then GoTo EndRoutine
                'タイマー設定クリア
                If mABPM.SetAlarmInfo(tTimeSetClr, True, True, 1, 1, stat) Then
                    lblStatus2.Text = rm.GetString("L2052")
                Else
                    lblStatus2.Text = rm.GetString("L2051")
                    GoTo EndRoutine
                End If
                Sleep(200)
                Application.DoEvents()

            Case "TM-2431", "TM-2430"
                'セットパラメータの生成
                usDispOnOff = IIf(cmbDisp.SelectedItem = "ON", True, False)
                ' A blank recorder ID becomes 0. Otherwise Val takes the leading number, so "12"
                ' gives 12.
                usMeasNum = IIf(txtRecorderID.Text.Trim = "", 0, Val(txtRecorderID.Text))
                ' The mode comes from the radio buttons; with none checked, usMeasMode stays 0.
                If rdBtnMode1.Checked Then usMeasMode = 1
                If rdBtnMode2.Checked Then usMeasMode = 2
                If rdBtnMode3.Checked Then usMeasMode = 3

        End Select

        If Not mABPM Is Nothing Then
            Select Case sAutoMach
                Case "UA-767PC"
                    ' Only the TM branch above assigns usDispOnOff, usMeasNum and usMeasMode, and
                    ' isOneTouchMode is never assigned. For UA-767PC they go out as False, 0, 0
                    ' and False.
                    If mABPM.SetAlarmInfo(tTimeSet, usDispOnOff, isOneTouchMode, usMeasNum, usMeasMode, stat) Then
                        lblStatus2.Text = rm.GetString("L2055")
                    Else
                        lblStatus2.Text = rm.GetString("L2056")
                        GoTo EndRoutine
                    End If
                    Sleep(200)
                    Application.DoEvents()

                Case "TM-2431", "TM-2430"
                    If mABPM.SetAlarmInfo(tTimeSet, usDispOnOff, isOneTouchMode, usMeasNum, usMeasMode, stat) Then
                        lblStatus2.Text = rm.GetString("L2055")
                    Else
                        lblStatus2.Text = rm.GetString("L2056")
                        GoTo EndRoutine
                    End If
                    Sleep(100)
                    Application.DoEvents()

            End Select


            '血圧計データセットのクローズ
            If Not mABPM Is Nothing Then
                ' Reached only when every earlier command succeeded. Step 5 is marked checked and
                ' Next is enabled.
                mABPM.ClosePort(stat)
                picCheck5.Image = icoCheck.ToBitmap
                btnNext.Enabled = True

                bRet = True
            End If
        End If

' Every path, success or failure, ends here, also the Nothing checks above. The recorder object,
' if still set, is disposed and the field cleared, so another send needs a new mABPM instance.
EndRoutine:

        ' Prev is re-enabled on success and failure alike, so the user can go back after a failed
        ' send.
        btnPrev.Enabled = True
        If Not mABPM Is Nothing Then
            mABPM.Dispose()
            mABPM = Nothing
        End If

        Return bRet

    End Function
    'スプレッドのチェック機能
    Private Function ChkTimeSetOnSpread1(ByVal sAutoMach As String) As Boolean

        ' Validates the schedule spread before sending. It returns False after showing a message
        ' and focusing the offending cell, and True when no rule is broken.
        Dim ii As Integer
        Dim vasTmp As FpSpread
        Dim jj As Integer
        Dim Cnt As Integer = 0
        Dim sTime1 As String
        Dim sTime2 As String
        Dim sInterval1 As String
        Dim sInterval2 As String

        ChkTimeSetOnSpread1 = False

        Select Case sAutoMach
            Case "TM-2430", "TM-2431"
                vasTmp = vasTimeSet1
            Case "UB-511USB", "UA-767PC"
                vasTmp = vasTimeSet2
        End Select

        With vasTmp
            '測定時間設定値が重複していないかをチェック
            For ii = 0 To .ActiveSheet.RowCount - 2
                sTime1 = .ActiveSheet.GetText(ii, 0)
                sInterval1 = .ActiveSheet.GetText(ii, 1)
                For jj = ii + 1 To .ActiveSheet.RowCount - 1
                    sTime2 = .ActiveSheet.GetText(jj, 0)
                    sInterval2 = .ActiveSheet.GetText(jj, 1)
                    Select Case sAutoMach
                        Case "TM-2430", "TM-2431"
                            ' TM models allow one entry per hour: "07" twice is a duplicate even
                            ' with different intervals. Blank rows are ignored.
                            If (sTime1 <> "" And sTime2 <> "" And (sTime1 = sTime2)) Then
                                .ActiveSheet.SetActiveCell(jj, 0)
                                MsgBox(rm.GetString("M1094"), 48, rm.GetString("C2"))
                                vasTmp.Focus()
                                Exit Function
                            End If
                        Case "UB-511USB", "UA-767PC"
                            ' For UA-767PC/UB-511USB, a duplicate needs the same hour and the same
                            ' minute: "07:30" and "07:45" are allowed.
                            If sTime1 <> "" And sTime2 <> "" And (sTime1 = sTime2 And sInterval1 = sInterval2) Then
                                .ActiveSheet.SetActiveCell(jj, 0)
                                MsgBox(rm.GetString("M1094"), 48, rm.GetString("C2"))
                                vasTmp.Focus()
                                Exit Function
                            End If
                    End Select
                Next
            Next

            '入力データのカウント
            For ii = 0 To .ActiveSheet.RowCount - 1
                sTime1 = .ActiveSheet.GetText(ii, 0)
                sInterval1 = .ActiveSheet.GetText(ii, 1)
                If Not (sTime1 = "" And sInterval1 = "") Then
                    Cnt = Cnt + 1
                End If
            Next

            ' For TM models in mode 3, at least one entered row is required. The two other models
            ' skip this count check.
            If rdBtnMode3.Checked And Not sAutoMach = "UB-511USB" And Not sAutoMach = "UA-767PC" And Cnt = 0 Then
                .ActiveSheet.SetActiveCell(0, 0)
                MsgBox(rm.GetString("M1034"), 48, rm.GetString("C2"))
                vasTmp.Focus()
                Exit Function
            End If

        End With


        ' Reached only when no duplicate was found and the count rule held.
        ChkTimeSetOnSpread1 = True

    End Function

End Class
