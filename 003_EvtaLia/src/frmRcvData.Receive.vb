' Drives a step-by-step wizard that pulls blood-pressure readings off a measuring device and shows
' them in a spreadsheet grid. NextPage and PrevPage move the shared page number, and ChgTabPage
' shows that page and sets the step icons and buttons. Entering page 1 opens the device link
' through ConnectMeasMach. RcvMeasData reads alarm info, readings and the device clock from the
' shared mABPM object in that order; ChkDupMeasData then flags out-of-order records and
' DispGetData renders them, with flagged ones in red. CountSelectDataFromVas reads the grid back
' to validate and summarise what will be saved, and page 4 is skipped in both directions.
Partial Public Class frmRcvData
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナ で生成されたコード "

#End Region

    '***************************
    '血圧データー受信関数(未使用)
    '***************************
#Region " RcvMeasData "
    ''' <summary>
    ''' Talks to the device in a fixed order: alarm info, then all readings, then the device clock,
    ''' then it closes the port. Any failed read jumps to PROC_EXIT, which re-enables Retry and Prev
    ''' but leaves Next disabled and returns False. Only a full pass enables Next and returns True.
    ''' </summary>
    Private Function RcvMeasData() As Boolean
        Dim sTemp As String
        Dim bRet As Boolean
        Dim vMachTime As Date
        Dim vNow As Date

        bRet = False

        ' mABPM is re-checked before every device call because each DoEvents lets other handlers
        ' of this form run, and ConnectMeasMach can dispose and replace the object in between.
        If mABPM Is Nothing Then Return False

        If mABPM.GetAlarmInfo(tTimeSet, sTemp) Then
            lblStatus.Text = rm.GetString("L2054")  '測定器からの測定器アラームモード取得に成功しました。
        Else
            lblStatus.Text = rm.GetString("L2053")  '測定器からの測定器アラームモード取得に失敗しました。
            GoTo PROC_EXIT
        End If

        ' A short pause plus message pumping between device calls keeps the form repainting while
        ' the exchange runs.
        Sleep(100)
        Application.DoEvents()

        '血圧測定データーを全部吸い上げてVasを更新する
        tMeasData = Nothing

        If mABPM Is Nothing Then Return False
        If mABPM.GetMeasData(tMeasData, False, sTemp) Then
            lblStatus.Text = rm.GetString("L2047")  '測定器からの測定データ取得終了
        Else
            lblStatus.Text = rm.GetString("L2048")  '測定器からの測定データー取得に失敗しました。
            GoTo PROC_EXIT
        End If

        Application.DoEvents()

        Application.DoEvents()
        Sleep(100)

        '現在時刻（パソコンの）を取得
        vNow = Now

        '血圧計の設定時刻を取得
        If mABPM Is Nothing Then Return False
        ' If the clock read fails, vMachTime takes the PC time, so the drift check below sees zero
        ' minutes and shows no warning.
        If mABPM.GetMachTime(vMachTime, sTemp) = False Then
            vMachTime = vNow
        End If

        Sleep(100)
        Application.DoEvents()

        If mABPM Is Nothing Then Return False
        mABPM.ClosePort(sTemp)

        '重複データを調べて取得データを表示する。
        If tMeasData IsNot Nothing Then
            ' Duplicates are flagged in place before display so that DispGetData can colour the
            ' flagged rows red.
            ChkDupMeasData(tMeasData)
            DispGetData(tMeasData, vasRcvData)
        End If

        ' Index 0 is the automatic time-adjust choice that InitAllControl selects, and drift is
        ' checked only then. Example: PC at 10:00 and device at 10:20 give 20 minutes, which
        ' warns. A device at 09:50 gives an absolute 10, which does not.
        If cmbAdjustTime.SelectedIndex = 0 Then
            If Math.Abs(DateDiff(DateInterval.Minute, vNow, vMachTime)) >= 15 Then
                MsgBox(rm.GetString("M1110"), _
                        MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, rm.GetString("C2"))
            End If
        End If

        Me.btnNext.Enabled = True
        bRet = True

PROC_EXIT:
        Me.btnRcvRetry.Enabled = True
        Me.btnPrev.Enabled = True
        RcvMeasData = bRet
    End Function
#End Region

    ''' <summary>
    ''' Sets ExDup on records whose timestamp falls before that of an earlier record, meaning
    ''' readings that went backwards in time. Keys are fixed-width yyyyMMddhhmm strings, so string
    ''' comparison follows time order. Shows the error and returns False if anything throws, such as
    ''' a Nothing array.
    ''' </summary>
    Private Function ChkDupMeasData(ByRef tMeasdata() As CommABPM.clsABPM.tMeasData) As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim sLine1 As String
        Dim sLine2 As String
        Dim sLine3 As String

        Try
            ' The bound UBound-1 is evaluated once. An empty array (UBound -1) runs no iterations,
            ' and a single record is never compared.
            For i = LBound(tMeasdata) To UBound(tMeasdata) - 1
                '① 1行目の日付の初期化　（例　2001/04/19）
                sLine1 = tMeasdata(i).yy.ToString("0000") & tMeasdata(i).mm.ToString("00") & tMeasdata(i).dd.ToString("00") & _
                    tMeasdata(i).hh.ToString("00") & tMeasdata(i).nn.ToString("00")

                '② 2行目の日付の初期化　（例　2001/04/19）
                j = i + 1
                sLine2 = tMeasdata(j).yy.ToString("0000") & tMeasdata(j).mm.ToString("00") & tMeasdata(j).dd.ToString("00") & _
                    tMeasdata(j).hh.ToString("00") & tMeasdata(j).nn.ToString("00")

                ' Only a drop in time starts a scan. From i+1 onward, every record earlier than
                ' record i is flagged, while equal timestamps are not. The first record at or
                ' after record i ends the scan. Example with 12:00, 11:00, 11:30, 13:00: records 1
                ' and 2 are flagged, and the loop continues from 13:00.
                If sLine1 > sLine2 Then
                    For j = i + 1 To UBound(tMeasdata)
                        '②-2 3行目の日付は2行目と同じか？（例　2001/04/19）
                        sLine3 = tMeasdata(j).yy.ToString("0000") & tMeasdata(j).mm.ToString("00") & tMeasdata(j).dd.ToString("00") & _
                            tMeasdata(j).hh.ToString("00") & tMeasdata(j).nn.ToString("00")

                        If sLine3 < sLine1 Then
                            tMeasdata(j).ExDup = True
                        Else
                            '日付が異なる場合の処理
                            i = j - 1
                            Exit For
                        End If
                    Next j
                End If
            Next i
            ChkDupMeasData = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, rm.GetString("C4"))
            ChkDupMeasData = False
        End Try

    End Function

    '**************************
    'すべてのコントロールを初期化する
    '**************************
#Region " InitAllControl "
    ''' <summary>
    ''' Resets the wizard to its starting state. Labels and inputs are blanked, the grid is cleared,
    ''' no sex or measurement ID is selected, and the birth date picker shows FIXDATE in the
    ''' locale's format.
    ''' </summary>
    Private Sub InitAllControl()
        Me.cmbDataClear.SelectedIndex = 0 '「全部クリア」を選択
        Me.cmbAdjustTime.SelectedIndex = 0 ' 「自動」を選択
        Me.lblStatus.Text = ""

        With Me.vasRcvData
            ' Clears the values and formatting of every cell but keeps the row count.
            .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
        End With

        Me.lblID.Text = ""
        Me.lblKarte.Text = ""
        Me.lblNameLast.Text = ""
        Me.lblNameFirst.Text = ""
        Me.lblBirth.Text = ""
        Me.lblSex.Text = ""
        Me.lblIDNew.Text = ""

        Me.txtKarte.Text = ""
        Me.txtNameLast.Text = ""
        Me.txtNameFirst.Text = ""
        Me.cmbSex.SelectedIndex = -1
        Me.cmbMeasID.SelectedIndex = -1
        Me.dtpBirth.Format = DateTimePickerFormat.Custom
        Me.dtpBirth.CustomFormat = ChgDateFormatNo(sLang, sArea)
        Me.dtpBirth.Value = FIXDATE     '最小の日付　（スタート時）（2001/01/01）

        Me.lblMeasMode.Text = ""

        Me.lblFolder.Text = ""
    End Sub
#End Region
    '********************************
    'Purpose : 前のページに戻る
    '********************************
#Region " PrevPage 前のページに戻る "
    ''' <summary>
    ''' Steps back one page. Page 4 is skipped, so going back from 5 lands on 3, and the result is
    ''' clamped at 0. It passes bBack so that page 1 keeps Prev enabled and Next disabled.
    ''' </summary>
    Private Sub PrevPage(ByRef lnPageNo As Long)
        lnPageNo = lnPageNo - 1

        If lnPageNo = 4 Then lnPageNo = lnPageNo - 1

        If lnPageNo < 0 Then lnPageNo = 0
        Me.ChgTabPage(lnPageNo, True)
    End Sub
#End Region
    '*****************************************
    'Purpose : 次のページに移る
    '*****************************************
#Region " NextPage 次のページにいく "
    ''' <summary>
    ''' Advances lnPageNo and validates before showing the page. On a failed check it shows a
    ''' message, restores the number and returns without changing the page. An exception is only
    ''' logged, leaving the page number already advanced.
    ''' </summary>
    Private Sub NextPage(ByRef lnPageNo As Long)
        Dim nCount As Integer

        Try

            '次のページに行く（no+1)
            lnPageNo = lnPageNo + 1

            '初期化画面
            If lnPageNo = 1 Then
                Me.picImage.Image = System.Drawing.Image.FromFile(System.Windows.Forms.Application.StartupPath & "/jpg/DataRcv.JPG")
            ElseIf lnPageNo = 3 And Me.chkAllData.Checked = True Then

                ' データの一部のみ選択の場合は，選択(反転)データの存在チェック

                Select Case CountSelectDataFromVas()
                    ' Reached only when chkAllData is checked. A result of -1 means a selected row
                    ' has no date, and 0 means nothing is selected; either one blocks the move to
                    ' page 3.
                    Case -1     ' 未入力データがある場合

                        MsgBox(rm.GetString("M1030"), MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, rm.GetString("C2"))
                        lnPageNo = lnPageNo - 1
                        Exit Sub
                    Case 0      ' 選択データがない場合

                        MsgBox(rm.GetString("M1089"), MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, rm.GetString("C2"))
                        lnPageNo = lnPageNo - 1
                        Exit Sub
                End Select

            End If


            '登録→フォルダ選択でフォルダ選択を選ばなかった場合
            If lnPageNo = 4 And Me.lblFolder.Text = "" Then
                ' Page 4 requires a chosen folder, which is shown in lblFolder.
                MsgBox(rm.GetString("M1025"), MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, rm.GetString("C2"))
                lnPageNo = lnPageNo - 1
                Exit Sub
            End If

            '確認事項の更新
            If lnPageNo = 4 Then
                ' nCount is the number of selected rows and is used only in the checked case
                ' below.
                nCount = CountSelectDataFromVas()

                Me.lstMemo.Items.Clear()
                Me.lstMemo.Items.Add(rm.GetString("L2065") & Me.lblKarte.Text)

                ' Japanese and Chinese put the last name first; all other languages put the first
                ' name first.
                Select Case sLang
                    Case "ja", "zh"
                        Me.lstMemo.Items.Add(rm.GetString("L2066") & Me.lblNameLast.Text & " " & Me.lblNameFirst.Text)
                    Case Else
                        Me.lstMemo.Items.Add(rm.GetString("L2066") & Me.lblNameFirst.Text & " " & Me.lblNameLast.Text)
                End Select
                Me.lstMemo.Items.Add("")
                Me.lstMemo.Items.Add(rm.GetString("L2067") & Me.sAutoMach)
                Me.lstMemo.Items.Add("")

                If Me.chkAllData.Checked = False Then
                    ' Shows the total record count, or the L2069 text when the array is empty.
                    ' With chkAllData checked it shows selected over total instead, for example
                    ' 3/10.
                    Me.lstMemo.Items.Add(rm.GetString("L2068") & IIf(UBound(Me.tMeasData) < 0, rm.GetString("L2069"), UBound(Me.tMeasData) + 1))
                Else
                    Me.lstMemo.Items.Add(rm.GetString("L2068") & IIf(UBound(Me.tMeasData) < 0, rm.GetString("L2069"), nCount & "/" & (UBound(Me.tMeasData) + 1)))
                End If

            End If

            ' Page 4 itself is never shown from here, so the summary built above appears on page
            ' 5.
            If lnPageNo = 4 Then
                lnPageNo = lnPageNo + 1
            End If

            ' Going past lnPageMax wraps back to the first page.
            If lnPageNo > Me.lnPageMax Then
                lnPageNo = 0
            End If
            ' The page is switched before the device link opens on page 1, so its status text is
            ' already visible while connecting.
            Me.ChgTabPage(lnPageNo)

            '測定器の状態に応じて表示をしなおす
            '1("データ受信中")
            '2(3)("データ送信中")

            If lnPageNo = 1 Then ConnectMeasMach()

            Exit Sub
        Catch ex As Exception

            WriteLogFile("frmRcvData:NextPage:" & ex.Message)
            Exit Sub
        End Try
    End Sub
#End Region
    '*****************************************
    'Fpsread上でのfalg = Trueのレコード数を返す
    '*****************************************
#Region " CountSelectDataFromVas "
    ''' <summary>
    ''' With chkAllData off, it counts filled rows from the top of the grid and stops at the first
    ''' empty date cell. With it on, it counts selected rows in column 0 and returns -1 as soon as a
    ''' selected row has an empty date. Example: rows 0–2 filled, with rows 1 and 4 selected and row
    ''' 4 empty, gives -1.
    ''' </summary>
    Private Function CountSelectDataFromVas() As Integer
        Dim i As Integer, j As Integer = 0

        If Me.chkAllData.Checked = False Then
            ' 「一部のみ取得」チェックがオフの場合
            With Me.vasRcvData
                For i = 0 To .ActiveSheet.RowCount
                    If .ActiveSheet.GetText(i, 0) = "" Then
                        Exit For
                    Else
                        j = j + 1
                    End If
                Next
            End With

            CountSelectDataFromVas = j

            Exit Function
        End If

        '「一部のみ取得」チェックがオンの場合
        ' ---- 反転カウント　S   EDIT     1997.7.10

        With Me.vasRcvData
            For i = 0 To .ActiveSheet.RowCount
                If .ActiveSheet.IsSelected(i, 0) Then     ' 反転状態確認()
                    If .ActiveSheet.GetText(i, 0) = "" Then '  規定値なし
                        CountSelectDataFromVas = -1
                        Exit Function
                    Else
                        j = j + 1
                    End If
                End If
            Next
        End With

        ' ---- 反転カウント　E

        CountSelectDataFromVas = j
    End Function
#End Region
    '******************************************
    'Tabページを変更する
    '******************************************

    Private Function ChgTabPage(ByVal lnIndex As Long, Optional ByVal bBack As Boolean = False)
        ' Hides every page from 0 to lnPageMax and then shows lnIndex, so exactly one page is
        ' visible. Returns True, or returns False after logging an exception.
        Try
            'すべてのTabページを非表示にする
            Dim lnLoop As Long
            For lnLoop = 0 To lnPageMax
                TabPageManager.ChangeTabPageVisible(lnLoop, False)
            Next

            '表示するTabページを表示にする
            TabPageManager.ChangeTabPageVisible(lnIndex, True)

            Me.picCheck1.Image = Nothing
            Me.picCheck2.Image = Nothing
            Me.picCheck3.Image = Nothing
            Me.picCheck4.Image = Nothing
            Me.picCheck5.Image = Nothing

            ' Earlier steps get a check icon and the current step gets the current icon. Pages 3
            ' and 4 both light the fourth icon, so the fifth icon belongs to page 5.
            Select Case lnIndex
                Case 0
                    Me.picCheck1.Image = icoCurrent.ToBitmap
                Case 1
                    Me.picCheck1.Image = icoCheck.ToBitmap
                    Me.picCheck2.Image = icoCurrent.ToBitmap
                Case 2
                    Me.picCheck1.Image = icoCheck.ToBitmap
                    Me.picCheck2.Image = icoCheck.ToBitmap
                    Me.picCheck3.Image = icoCurrent.ToBitmap
                Case 3
                    Me.picCheck1.Image = icoCheck.ToBitmap
                    Me.picCheck2.Image = icoCheck.ToBitmap
                    Me.picCheck3.Image = icoCheck.ToBitmap
                    Me.picCheck4.Image = icoCurrent.ToBitmap
                Case 4
                    Me.picCheck1.Image = icoCheck.ToBitmap
                    Me.picCheck2.Image = icoCheck.ToBitmap
                    Me.picCheck3.Image = icoCheck.ToBitmap
                    Me.picCheck4.Image = icoCurrent.ToBitmap
                Case 5
                    Me.picCheck1.Image = icoCheck.ToBitmap
                    Me.picCheck2.Image = icoCheck.ToBitmap
                    Me.picCheck3.Image = icoCheck.ToBitmap
                    Me.picCheck4.Image = icoCheck.ToBitmap
                    Me.picCheck5.Image = icoCurrent.ToBitmap
            End Select

            ' Sets button states per page. Page 0 makes the grid read-only and clears chkAllData,
            ' and bEntry is True on page 0 and False on page 5.
            Select Case lnIndex
                Case 0
                    Me.chkAllData.Checked = False

                    Me.vasRcvData.ActiveSheet.OperationMode = FarPoint.Win.Spread.OperationMode.[ReadOnly]
                    Me.btnPrev.Enabled = False
                    Me.btnNext.Enabled = True
                    Me.btnDataSave.Enabled = True
                    Me.btnNextRcv.Enabled = False

                    bEntry = True
                Case 1
                    ' Coming back (bBack True) allows Prev. Arriving forward disables both Prev
                    ' and Next and enables Cancel; RcvMeasData re-enables the buttons once
                    ' receiving ends.
                    If bBack = True Then
                        Me.btnPrev.Enabled = True
                        Me.btnNext.Enabled = False
                    Else
                        Me.btnPrev.Enabled = False
                        Me.btnNext.Enabled = False
                        Me.btnRcvCancel.Enabled = True
                        Me.btnRcvRetry.Enabled = False
                    End If
                    Me.picImage.Image = System.Drawing.Image.FromFile(System.Windows.Forms.Application.StartupPath & "/jpg/DataRcv.JPG")
                    Me.lblStatus.Text = rm.GetString("L2035")
                Case 2  '測定データーを送信してください。
                    Me.btnPrev.Enabled = True
                    Me.btnNext.Enabled = True
                Case 3  '入力確認
                    Me.btnPrev.Enabled = True
                    Me.btnNext.Enabled = True
                Case 4  'フォルダ登録の場合
                    'ページ２と３をスキップさせるため
                    Me.txtKarte.Text = ""
                    Me.txtNameLast.Text = ""
                    Me.txtNameFirst.Text = ""
                    Me.cmbSex.SelectedIndex = -1
                    Me.dtpBirth.Format = DateTimePickerFormat.Custom
                    Me.dtpBirth.CustomFormat = ChgDateFormatNo(sLang, sArea)
                    Me.dtpBirth.Value = FIXDATE
                    Me.cmbMeasMode.SelectedIndex = -1
                    Me.btnPrev.Enabled = False
                    Me.btnNext.Enabled = False
                Case 5  'フォルダ選択
                    Me.btnPrev.Enabled = True
                    Me.btnNext.Enabled = False
                    Me.btnDataSave.Enabled = True

                    bEntry = False
            End Select
            Return True
        Catch ex As Exception

            WriteLogFile("frmRcvData:ChgTabPage:" & ex.Message)
            Return False
        End Try
    End Function

    '*****************
    '測定器と通信するモジュールを設定する
    '****************

#Region " ConnectMeasMach "
    ''' <summary>
    ''' Disposes any existing device object first so that only one instance holds the link, then
    ''' creates a fresh one. Returns True only when both StartAction (given the local log path) and
    ''' StartWaitLoop succeed.
    ''' </summary>
    Private Function ConnectMeasMach() As Boolean
        Dim bRet As Boolean

        If Not mABPM Is Nothing Then
            mABPM.Dispose()
            mABPM = Nothing
        End If

        mABPM = New CommABPM.clsABPM

        If mABPM Is Nothing Then Return False
        If mABPM.StartAction(_LocalLogPath, True) Then
            If mABPM Is Nothing Then Return False
            If mABPM.StartWaitLoop() Then
                bRet = True
            End If
        End If

        ConnectMeasMach = bRet
    End Function
#End Region
    '****************************************
    '取得データーを表示する
    '****************************************
#Region " DispGetData "
    ''' <summary>
    ''' Fills sprTemp with one row per record, growing the row count when needed but never shrinking
    ''' it. Layout is suspended during the fill so the grid redraws once. Returns True only for a
    ''' non-empty array.
    ''' </summary>
    Private Function DispGetData(ByVal tData() As CommABPM.clsABPM.tMeasData, ByVal sprTemp As FarPoint.Win.Spread.FpSpread) As Boolean
        Dim bRet As Boolean = False
        Dim i As Long
        Dim sDate As String

        '表示する
        With sprTemp
            .SuspendLayout()
            .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
            If tData.Length <> 0 Then
                If UBound(tData) + 1 > .ActiveSheet.RowCount Then
                    .ActiveSheet.RowCount = UBound(tData) + 1
                End If

                For i = 0 To UBound(tData)

                    ' The date layout follows sLang and sArea. Japanese and Chinese put the year
                    ' first, US English puts the month first, and other English plus French,
                    ' Spanish and Russian put the day first.
                    Select Case sLang
                        Case "ja"
                            sDate = Format(tData(i).yy, "0000") & "/" & Format(tData(i).mm, "00") & "/" & Format(tData(i).dd, "00") & " " & Format(tData(i).hh, "00") & ":" & Format(tData(i).nn, "00")
                        Case "en"
                            Select Case sArea
                                Case "US"
                                    sDate = Format(tData(i).mm, "00") & "-" & Format(tData(i).dd, "00") & "-" & Format(tData(i).yy, "0000") & " " & Format(tData(i).hh, "00") & ":" & Format(tData(i).nn, "00")
                                Case Else
                                    sDate = Format(tData(i).dd, "00") & "-" & Format(tData(i).mm, "00") & "-" & Format(tData(i).yy, "0000") & " " & Format(tData(i).hh, "00") & ":" & Format(tData(i).nn, "00")
                            End Select
                        Case "fr", "es", "ru"
                            sDate = Format(tData(i).dd, "00") & "-" & Format(tData(i).mm, "00") & "-" & Format(tData(i).yy, "0000") & " " & Format(tData(i).hh, "00") & ":" & Format(tData(i).nn, "00")
                        Case "zh"
                            sDate = Format(tData(i).yy, "0000") & "-" & Format(tData(i).mm, "00") & "-" & Format(tData(i).dd, "00") & " " & Format(tData(i).hh, "00") & ":" & Format(tData(i).nn, "00")
                    End Select

                    .ActiveSheet.SetText(i, 0, sDate)
                    ' Columns 1 and 3 are derived from SysDia and dia. With dia 80 and SysDia 40,
                    ' column 1 shows 120 and column 3 shows 93 (80 + 40/3, rounded). Any nonzero
                    ' errcode shows "---" instead.
                    .ActiveSheet.SetText(i, 1, IIf(tData(i).errcode = 0, Format((tData(i).SysDia + tData(i).dia), "###0"), "---"))
                    .ActiveSheet.SetText(i, 2, IIf(tData(i).errcode = 0, Format(tData(i).dia, "###0"), "---"))
                    .ActiveSheet.SetText(i, 3, IIf(tData(i).errcode = 0, Format(tData(i).dia + tData(i).SysDia / 3, "###0"), "---"))
                    .ActiveSheet.SetText(i, 4, IIf(tData(i).errcode = 0, Format(tData(i).pul, "###0"), "---"))
                    ' Column 5 is (SysDia + dia) × pul / 1000, shown to one decimal. For example,
                    ' 120 with a pul of 70 gives 8.4.
                    .ActiveSheet.SetText(i, 5, IIf(tData(i).errcode = 0, Format((tData(i).SysDia + tData(i).dia) * tData(i).pul / 1000, "##0.0"), "---"))
                    '[BPM word]
                    .ActiveSheet.SetText(i, 6, GetEventContent(sAutoMach, tData(i).eventcode))

                    .ActiveSheet.SetText(i, 7, rm.GetString("L2008")) '手動
                    .ActiveSheet.SetText(i, 8, CStr(tData(i).errcode))

                    ' Moving the active row to i lets ActiveRow colour this row, and rows flagged
                    ' ExDup by ChkDupMeasData show in red. The last row stays active after the
                    ' loop.
                    .ActiveSheet.ActiveRowIndex = i
                    .ActiveSheet.ActiveRow.ForeColor = IIf(tData(i).ExDup = True, Color.Red, Color.Black)
                Next i
                bRet = True
            End If
            .ResumeLayout()
        End With

        DispGetData = bRet

    End Function
#End Region

End Class
