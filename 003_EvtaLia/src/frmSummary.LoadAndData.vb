' Loads a patient's measurement data into a summary form, computes results over several time
' ranges and prints up to four summary pages. Callers pass the patient ID, the Rise and Bed times
' and the measurement data IDs through the write-only setters. These must be set before the form
' loads, because the Load handler reads them. Load shrinks the form to zero size, then runs the
' graph standard value, patient, measurement, calculation and display steps in that order, stops
' at the first failure, and records success in bActGo. ActionGo then either restores the saved
' size and hides unused tabs, or closes the form.
Option Strict Off
Option Explicit On
Imports ControlDB
Partial Public Class frmSummary
	Inherits System.Windows.Forms.Form


#Region "NAME:IN PARAMETER"
	'NAME:PatientID
	Public WriteOnly Property SetPatinetID() As Object
        Set(ByVal Value As Object)
            ' Stored as Object; GetDataFromPatient compares it to an empty string and parses it as
            ' a Long, so it must hold digits for the patient lookup to succeed.
            _PatientID = Value
        End Set
	End Property
	'NAME:_PatientID
	''''''''''''''''''''
	'NAME:RiseTime
    Public WriteOnly Property SetRise() As Object
        Set(ByVal Value As Object)
            ' Rise and Bed are only compared with each other. Equal values mean no Rise time was
            ' given, which skips the time-of-day split and hides the cross and up/down tabs.
            _RiseTime = Value
        End Set
	End Property
	'NAME:_RiseTime
	''''''''''''''''''''
	'NAME:BedTime
    Public WriteOnly Property SetBed() As Object
        Set(ByVal Value As Object)
            _BedTime = Value
        End Set
	End Property
	'NAME:_BedTime
	''''''''''''''''''''
	'NAME:DataID()
    Public WriteOnly Property SetDataID() As String()
        Set(ByVal Value As String())
            ' IDs of the selected measurement records; Nothing makes GetDataFromMeas fail without
            ' a message, which stops the load chain.
            _DataID = Value
        End Set
    End Property
	'NAME:_DataID()
#End Region

#Region "NAME:サマリー用データテーブル"
#End Region

#Region "NAME:タブ管理用"
#End Region

#Region "NAME:フラグ"
	'NAME:True=解析実行
	'False=解析中止
#End Region

#Region "NAME:座標"
	'NAME:x
	'NAME:y
#End Region

#Region "NAME:ページ制御"
	'NAME:ページNo.
	'NAME:ページ数
	'NAME:印刷済み制御
#End Region

#Region "NAME:コントロール"
#End Region

''' <summary>
''' Acts on the outcome recorded by the Load handler. On success it restores the width and height
''' saved there before the form was shrunk to zero, then hides tabs that have no data; otherwise it
''' closes the form.
''' </summary>
Public Function ActionGo() As Object
        If bActGo Then
            Me.Width = x
            Me.Height = y
            SetNonVisibleTab()
        Else
            Me.Close()
        End If
    End Function

    Private Sub frmSummary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        bActGo = False

        ' フォーム初期表示用座標保存
        x = Me.Width
        y = Me.Height

        ' フォームを見えないようにする
        Me.Width = 0
        ' Zero size keeps the form out of sight while data loads; ActionGo restores x and y only
        ' when every step succeeded.
        Me.Height = 0

        'インスタンス生成
        TabPageManager = New clsTabPageManager(tabMain)

        ' Spreadのフォーマットデータを設定
        SetSpreadFixData()

        'Authorityチェック
        '権限値が20未満の場合
        If Authority < 20 Then
            ' Example: an authority of 19 disables printing, while 20 leaves it enabled.
            btnPrint.Enabled = False  ' 印刷ボタンEnableをFalseセット
        End If

        ' Report(Spreadを使用している帳票では印刷ボタン押下時にSpreadをONにする)
        vspSummary1.Enabled = False ' Spreadコントロールを使用不可にする
        ' btnPrint_Click counts one page for each of these controls that is enabled, so a spread
        ' left disabled here is not printed unless it is enabled afterwards.
        vspSummary2.Enabled = False ' Spreadコントロールを使用不可にする
        vspSummary3.Enabled = False ' Spreadコントロールを使用不可にする
        vspSummary4.Enabled = False ' Spreadコントロールを使用不可にする

        '----------------------------------------------
        'データ取得～結果表示
        If GetDataFromGraphStdVal() AndAlso _
            GetDataFromPatient() AndAlso _
            GetDataFromMeas() AndAlso _
            CalcData() AndAlso _
            DispData() Then

            ' AndAlso stops at the first step that returns False, so no later step runs on data
            ' from a failed one; bActGo then stays False and ActionGo closes the form.
            bActGo = True
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        '印刷設定
        With Me.PrintSummary

            '余白なし
            .OriginAtMargins = False 
            .DefaultPageSettings.Margins = New Printing.Margins(0, 0, 0, 0)
            .DefaultPageSettings.Color = False               ' モノクロ印刷
            .DefaultPageSettings.Landscape = False           ' 印刷の向き(縦向き)

            'ドキュメント名
            .DocumentName = "Summary"

        End With

        ''''''''''''''''''''''''''''''''''''''''''''''''
        '印刷設定ダイアログ表示
        PrintDialog.PrinterSettings = PrintSummary.PrinterSettings

        'ダイアログ閉じた結果：キャンセル?
        If PrintDialog.ShowDialog() = DialogResult.Cancel Then Exit Sub

        '=================================================
        ' 印刷ページ数設定
        '=================================================
        Dim i As Integer
        Dim n As Long
        Dim ErrMSG As String

        ' Hospital data is read into tHospital before printing; a read failure shows the error and
        ' nothing is printed.
        If objDB.Hospital.GetData(tHospital, n, ErrMSG) = False Then
            MsgBox(ErrMSG, MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Sub
        End If

        If vspSummary1.Enabled = True Then ' ページが使用中の場合
            i = i + 1 ' ページ数をカウント
        End If

        If vspSummary2.Enabled = True Then ' ページが使用中の場合
            i = i + 1 ' ページ数をカウント
        End If

        If vspSummary3.Enabled = True Then ' ページが使用中の場合
            i = i + 1 ' ページ数をカウント
        End If

        If vspSummary4.Enabled = True Then ' ページが使用中の場合
            i = i + 1 ' ページ数をカウント
        End If

        ' Example: with only vspSummary1 and vspSummary3 enabled, i reaches 2 and iPageMax is 2.
        iPageMax = i
        iPageNo = 0 ' ページ表示記録保存用変数初期化

        ' 印刷済み制御用配列初期化
        bPrinted(0) = False
        ' The page counter and all four printed flags are reset on every print, so each job starts
        ' from the first page.
        bPrinted(1) = False
        bPrinted(2) = False
        bPrinted(3) = False

        PrintSummary.Print() ' 印刷を実行

    End Sub

    ''' <summary>
    ''' Always returns True whatever SetTabVisible returns; ActionGo calls it only after a
    ''' successful load, so tDataM is already filled.
    ''' </summary>
    Private Function SetNonVisibleTab() As Boolean
        SetNonVisibleTab = False

        '非表示にする場合
        SetTabVisible()

        SetNonVisibleTab = True
        Exit Function

    End Function

    Private Function SetTabVisible() As Boolean
        ' Reads tDataM(0), so it is valid only after GetDataFromMeas has succeeded.
        SetTabVisible = False

        '測定データがモードA以外の測定は"部分"が無い
        If Me.tDataM(0).AnalyzeMode = 0 Then

            Me.TabPageManager.ChangeTabPageVisible(eTabName.部分, False)
        End If

        'Riseタイムが入力されていない場合は"クロス"を表示させない
        If _RiseTime = _BedTime Then
            ' Equal Rise and Bed values mean no Rise time was entered, so the two tabs tied to the
            ' Rise/Bed split are hidden.
            Me.TabPageManager.ChangeTabPageVisible(eTabName.クロス, False)
            Me.TabPageManager.ChangeTabPageVisible(eTabName.上下, False)
        End If

        SetTabVisible = True
    End Function

    Private Function GetDataFromPatient() As Boolean
        ' An empty ID leaves sRtn False without any message, which stops the load chain.
        Dim sRtn As Boolean = False

        Dim n As Long
        Dim ErrMSG As String
        Dim nPatientID As Long

        If _PatientID <> "" Then
            tDataP = Nothing
            ' Parsing to Long means the WHERE clause only ever receives the digits of a number;
            ' non-numeric text fails without a message.
            If Not Long.TryParse(_PatientID, nPatientID) Then
                sRtn = False
            ElseIf objDB.Patient.GetData("WHERE ID = " & nPatientID.ToString(), tDataP, n, ErrMSG) = False Then
                MsgBox(ErrMSG, MsgBoxStyle.Critical, rm.GetString("C4"))
            Else
                sRtn = True
            End If
        End If

        GetDataFromPatient = sRtn
    End Function

    '機能：測定データ読み込み
    '引数：なし
    '返値：True  = 正常終了
    '     ：False = 異常終了
    '備考：
    Private Function GetDataFromMeas() As Boolean
        GetDataFromMeas = False

        Dim sSQL As String
        Dim n As Long
        Dim ErrMSG As String
        Dim i As Integer

        Dim sSQLA As String ' 症例全体用SQL文
        Dim sSQLP As String ' 症例部分用SQL文

        Dim nSCnt As Integer = 0
        Dim nSCnt2 As Integer = 0
        Dim DataTime As Date '測定データ
        Dim RiseTime As Date 'Riseタイム用
        Dim BedTime As Date 'Bedタイム用

        ' Any run-time error below, such as a failed date conversion, jumps to the handler, which
        ' reports it and returns False because the result was set False at the top.
        On Error GoTo GetDataFromMeas_Err

        '-----------------------------------------------
        'データ読み込み##############################
        '-----------------------------------------------

        '測定データID指定が無ければ処理終了
        If _DataID Is Nothing Then Exit Function

        '===パラメータセット=========================
        'SQL文作成
        tDataM = Nothing
        tDataSA = Nothing
        tDataSP = Nothing

        sSQL = MakeConditionMain(_DataID)

        ' n receives the number of main records found and is then overwritten by the later
        ' queries' counts.
        If objDB.MeasMain.GetData(sSQL, tDataM, n, ErrMSG) = False Then
            MsgBox(ErrMSG, MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Function
        End If

        '選択されたデータが複数、且つ全体期間が異なる（NG条件）
        If (n = 2) AndAlso _
           ((tDataM(0).PeriodAll <> tDataM(1).PeriodAll) Or _
            (tDataM(0).StartAll <> tDataM(1).StartAll) Or _
            (tDataM(0).PeriodPart <> tDataM(1).PeriodPart) Or _
            (tDataM(0).StartPart <> tDataM(1).StartPart)) Then

            ' The comparison runs only when exactly two records come back. Both records must share
            ' the same whole and part periods and start times, because every later query applies
            ' tDataM(0)'s ranges to all IDs.
            MsgBox(rm.GetString("M1001"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
            Exit Function
        End If

        '全体の測定期間が未登録の時はエラー（測定データとして無効）
        If tDataM(0).PeriodAll = 0 Then
            ' A zero whole period would make the start and end of the range equal, leaving an
            ' empty range, so the record is rejected.
            MsgBox(rm.GetString("M1029"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
            Exit Function
        End If

        '対象IDの準備
        sSQL = MakeConditionForSub(_DataID)


        '全体期間の最大を確定
        Dim StartA As Date
        ' The range ends PeriodAll hours after StartAll. Example: a start at 08:00 with PeriodAll
        ' 24 ends at 08:00 the next day, and the filter is half-open, so a reading exactly at the
        ' end is excluded.
        StartA = DateAdd(DateInterval.Hour, tDataM(0).PeriodAll, tDataM(0).StartAll)

        'SQL検索設定
        sSQLA = " AND (" & "MeasDateTime >= #" & _
                                   ChgDateFormat(tDataM(0).StartAll, True) & "# AND MeasDateTime < #" & _
                                   ChgDateFormat(StartA, True) & "#)"


        '部分期間の使用はモードAのみ-----------------------------------------------
        If tDataM(0).AnalyzeMode = eMode.モードA Then

            '部分期間の最大を確定
            Dim StartP As Date
            ' Same half-open range for the part period, built from StartPart and PeriodPart.
            StartP = DateAdd(DateInterval.Hour, tDataM(0).PeriodPart, tDataM(0).StartPart)

            'SQL検索設定
            sSQLP = " AND (" & "MeasDateTime >= #" & _
                                  ChgDateFormat(tDataM(0).StartPart, True) & "# AND MeasDateTime < #" & _
                                  ChgDateFormat(StartP, True) & "#)"

        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        '全体のデータを検索
        If objDB.MeasSub.GetData(sSQL & sSQLA & " ORDER BY ID", tDataSA, n, ErrMSG) = False Then
            MsgBox(ErrMSG, MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Function
        End If

        '部分期間の使用はモードAのみ-----------------------------------------------
        If tDataM(0).AnalyzeMode = eMode.モードA Then
            '部分期間内のデータを検索
            If objDB.MeasSub.GetData(sSQL & sSQLP & " ORDER BY ID", tDataSP, n, ErrMSG) = False Then
                MsgBox(ErrMSG, MsgBoxStyle.Critical, rm.GetString("C4"))
                Exit Function
            End If
        End If
        
        'Riseタイムが入力されている場合
        If _RiseTime <> _BedTime Then

            ' This query has no period filter: it reads all readings of the selected IDs into
            ' tDataS so they can be split by time of day.
            If objDB.MeasSub.GetData(sSQL & " ORDER BY ID", tDataS, n, ErrMSG) = False Then
                MsgBox(ErrMSG, MsgBoxStyle.Critical, rm.GetString("C4"))
                Exit Function
            End If

            'RiseとBedのタイムを取得
            RiseTime = CDate(_RiseTime)
            ' Each reading is reformatted to HH:mm:ss before the comparisons below, so its date is
            ' dropped and readings from different days at the same clock time fall into the same
            ' group.
            BedTime = CDate(_BedTime)

            'for　初めから最後まで１データずつ操作
            For i = LBound(tDataS) To UBound(tDataS)

                '測定データの時間だけを取得
                DataTime = CDate(tDataS(i).MeasDateTime.ToString("HH:mm:ss"))

                'Riseタイムの方が先に来る
                If RiseTime < BedTime Then
                    '「雰囲気温の高い」方向にtDataSWを使用
                    If (RiseTime <= DataTime) And (DataTime < BedTime) Then

                        '要素数を１増やす
                        ReDim Preserve tDataSW(nSCnt)

                        'データを追加
                        tDataSW(nSCnt) = tDataS(i)

                        ' Example: with Rise at 07:00 and Bed at 22:00, a reading at 21:59 goes to
                        ' tDataSW, while readings at 22:00 or 06:59 go to tDataSS.
                        nSCnt = nSCnt + 1

                    Else

                        '要素数を１増やす
                        ReDim Preserve tDataSS(nSCnt2)

                        'データを追加
                        tDataSS(nSCnt2) = tDataS(i)
                        ' Both counters start at 0 on each call, so the first ReDim Preserve sizes
                        ' its array to one element and each later one grows it by one.
                        nSCnt2 = nSCnt2 + 1

                    End If

                    'Bedタイムの方が先に来る
                Else
                    ' Example: with Rise at 20:00 and Bed at 06:00, readings from 06:00 up to
                    ' 20:00 go to tDataSS, and the rest, spanning midnight, go to tDataSW. In both
                    ' branches tDataSW gets the Rise-to-Bed span.
                    If (BedTime <= DataTime) And (DataTime < RiseTime) Then
                        '要素数を１増やす
                        ReDim Preserve tDataSS(nSCnt2)

                        'データを追加
                        tDataSS(nSCnt2) = tDataS(i)

                        nSCnt2 = nSCnt2 + 1
                    Else
                        '要素数を１増やす
                        ReDim Preserve tDataSW(nSCnt)

                        'データを追加
                        tDataSW(nSCnt) = tDataS(i)

                        nSCnt = nSCnt + 1

                    End If
                End If

            Next i

        End If

        ' Reached only when every query has succeeded.
        GetDataFromMeas = True
        Exit Function

        '*************************************************
        'データ取得エラー＊＊＊
GetDataFromMeas_Err:
        Dim sMsg As String = "GetDataFromMeas_Err:" & Err.Description
        MsgBox(sMsg, MsgBoxStyle.Critical, rm.GetString("C4"))

        Exit Function

    End Function

    Private Function GetDataFromGraphStdVal() As Boolean
        Dim sRtn As Boolean = False

        Dim n As Long
        Dim ErrMSG As String

        If objDB.GraphStdVal.GetData(tDataG, n, ErrMSG) = False Then
            MsgBox(ErrMSG, MsgBoxStyle.Critical, rm.GetString("C4"))
        Else
            ' Exactly one standard value row is required; zero or several rows fail without a
            ' message and stop the load chain before anything else is read.
            If n = 1 Then sRtn = True
        End If

        GetDataFromGraphStdVal = sRtn
    End Function

    Private Function CalcData() As Boolean
        CalcData = False

        On Error GoTo CalcData_Err

        Dim i As Integer
        Dim j As Integer
        Dim bKorO As Boolean

        'tCalcData配列初期化
        For i = LBound(Me.tCalcData) To UBound(Me.tCalcData)

            Call tCalcData(i).Initialize()

            For j = LBound(Me.tCalcData(i).tCalcPart) To UBound(Me.tCalcData(i).tCalcPart)
                tCalcData(i).tCalcPart(j).nMax = 0
                ' Each part's nMax and nMin are reset to 0 and 99999 before any slot is
                ' calculated, so results from an earlier call do not remain.
                tCalcData(i).tCalcPart(j).nMin = 99999
            Next j
        Next i

        ' KまたはO結合かどうか
        bKorO = IIf(Me.tDataG.ModeKorO = eKorO.K結合 Or Me.tDataG.ModeKorO = eKorO.O結合, True, False)

        ' Slot 0 holds the whole-period result, slot 1 the part period, and slots 2 and 3 the
        ' readings inside and outside the Rise-to-Bed span. Slots 2 and 3 reuse the whole period's
        ' start and length.
        Call CalcDataPart(bKorO, Me.tCalcData(0), Me.tDataSA, Me.tDataM(0).StartAll, Me.tDataM(0).PeriodAll)

        'モードＡのときのみ「部分」を実施
        If Me.tDataM(0).AnalyzeMode = eMode.モードA Then
            ' This mode test and the one used when loading tDataSP have to agree, or tDataSP
            ' arrives here unloaded.
            Call CalcDataPart(bKorO, Me.tCalcData(1), Me.tDataSP, Me.tDataM(0).StartPart, Me.tDataM(0).PeriodPart)
        End If

        'Riseタイムが入力されている場合
        If _RiseTime <> _BedTime Then
            '「雰囲気温の高い」データの解析処理
            Call CalcDataPart(bKorO, Me.tCalcData(2), Me.tDataSW, Me.tDataM(0).StartAll, Me.tDataM(0).PeriodAll)

            '「雰囲気温の低い」データの解析処理
            Call CalcDataPart(bKorO, Me.tCalcData(3), Me.tDataSS, Me.tDataM(0).StartAll, Me.tDataM(0).PeriodAll)
        End If

        ' Any error in the calculations jumps to CalcData_Err, which leaves the result False and
        ' stops the load chain before DispData.
        CalcData = True
        Exit Function

CalcData_Err:
        Dim sMsg As String = "CalcData_Err:" & Err.Description
        MsgBox(sMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
        Exit Function
    End Function

End Class
