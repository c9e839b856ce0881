' Lets the user set an overall time window and a partial window inside it for one or more
' measurement records, and saves both back to those records. Each window is a start hour and a
' length in hours, chosen with scroll bars. On load, GetData reads the main records and their
' time-ordered sub records. DispData then derives the hour span from the sub records and either
' restores the saved scroll bar bounds and values or sets defaults. The ValueChanged handlers keep
' the start labels, the width limits and the partial bars in step, taking each move's hour delta
' from nBeforeVal; Save writes the same settings into every main record and asks the parent to
' redraw.
Option Explicit On

Public Class frmChgSelSection

#Region "Windows Form デザイナで生成されたコード "

	Public Sub New()
		MyBase.New()

		'この呼び出しは、Windows Form デザイナで必要です。
		InitializeComponent()

		'InitializeComponent() 呼び出しの後で初期化を追加します。

	End Sub

#End Region 

	''' <summary>
	''' Must be set before the form loads: GetData builds its queries from these IDs, and
	''' UpdateMeasMain pairs _DataID(i) with the i-th main record, so both arrays must share one
	''' order.
	''' </summary>
	Public WriteOnly Property SetDataID() As String()
		Set(ByVal Value As String())
			_DataID = Value
		End Set
	End Property

	''' <summary>
	''' Cast to String and appended to the title bar text in Load.
	''' </summary>
	Public WriteOnly Property SetPatientInfo() As Object
		Set(ByVal Value As Object)
			_PatientInfo = CType(Value, String)
		End Set
	End Property

	''' <summary>
	''' Late-bound; Redraw is called on it only after a successful save, and Nothing skips the call.
	''' </summary>
	Public WriteOnly Property SetParent() As Object
		Set(ByVal Value As Object)
			_Parent = Value
		End Set
	End Property


	'------ メンバー DIM

	Private _DataID() As String '各データのキーになるID
    Private _PatientInfo As String '患者情報
    Private _Parent As Object

    ''' <summary>
    ''' Last seen values of hslBar1A (index 0) and hslBar1P (index 1); each move's hour delta is the
    ''' new value minus this one.
    ''' </summary>
    Private nBeforeVal(1) As Integer
    Private dtSta As DateTime
    Private dtEnd As DateTime
    ''' <summary>
    ''' False while Load fills the controls, so the ValueChanged handlers ignore those programmatic
    ''' changes.
    ''' </summary>
    Private bChange As Boolean
    ''' <summary>
    ''' Main records, one per ID; each gets the same window settings on save.
    ''' </summary>
    Private tDataM() As ControlDB.clsMeasMain.tMeasMain
    ''' <summary>
    ''' Sub records ordered by MeasDateTime, so the first and last elements hold the earliest and
    ''' latest times.
    ''' </summary>
    Private tDataS() As ControlDB.clsMeasSub.tMeasSub

    '------ Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' For this message and command value the user must confirm; on Cancel the message is not
        ' passed to the base class, so its default handling never runs and the form stays open.
        If m.Msg = 274 And CType(m.WParam, System.Int32) = &HF060& Then
            If MsgBox(rm.GetString("M1033"), MsgBoxStyle.OKCancel Or MsgBoxStyle.Question, rm.GetString("C1")) = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If
        ''ウインドウのサイズ変更設定に従って、デフォルトの処理を行う
        MyBase.WndProc(m)
    End Sub

    '========= 

    Private Sub frmChgSelSection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        bChange = False
        Me.Text = Me.Text & "  " & _PatientInfo

        lblDataSta.Text = ""
        lblDataFin.Text = ""
        lblDateTimeA.Text = ""
        lblDateTimeP.Text = ""
        lblSectionA.Text = ""
        lblSectionP.Text = ""

        ' If no data is found, Save stays disabled; DispData's result is not checked here.
        If GetData() Then
            DispData()
        Else
            btnSave.Enabled = False
        End If
        ' Handlers react to user moves only from this point on.
        bChange = True

    End Sub

    Private Sub frmChgSelSection_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        'ﾌｫｰﾑの破棄

        fmChgSelSection = Nothing

    End Sub



    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim bRet As Boolean

        If MsgBox(rm.GetString("M1047"), MsgBoxStyle.OKCancel Or MsgBoxStyle.Question, rm.GetString("C1")) = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        ' Parent redraw happens only when every record was updated.
        bRet = UpdateMeasMain()
        If bRet And (_Parent Is Nothing) = False Then
            _Parent.Redraw()
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Private Sub hslBar1A_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles hslBar1A.ValueChanged

        Dim dtReDt As DateTime
        Dim StrLangArea As String = sLang & IIf(sArea <> "", "-" & sArea, "")
        Dim strLang As New System.Globalization.CultureInfo(StrLangArea, True)

        '初期表示中は処理を行わない
        If bChange = False Then
            Exit Sub
        End If

        '開始日時の変更
        dtReDt = DateAdd(DateInterval.Hour, (hslBar1A.Value - nBeforeVal(0)), DateTime.ParseExact(lblDateTimeA.Text, _
            ChgDateFormatNo(sLang, sArea) & " HH:mm", strLang.DateTimeFormat, Globalization.DateTimeStyles.NoCurrentDateDefault))
        ' The parsed start plus the hour delta is cut back to the whole hour; e.g. 10:00 with the
        ' bar moving from 2 to 5 gives 13:00.
        dtReDt = DateAdd(DateInterval.Minute, (0 - dtReDt.Minute), dtReDt)
        dtReDt = DateAdd(DateInterval.Second, (0 - dtReDt.Second), dtReDt)
        lblDateTimeA.Text = ChgDateFormatToString(dtReDt, sLang, sArea, True, True, False)

        '１もの表示幅の変更
        If hslBar1A.Value > nBeforeVal(0) Then
            '　大きくなった場合
            hslBar2A.Maximum = hslBar2A.Maximum - (hslBar1A.Value - nBeforeVal(0))
        End If
        ' Together with the check above, the width bar's Maximum moves opposite to the start so
        ' start plus width stays inside the span: a start move from 1 to 4 lowers it by 3, and a
        ' move from 4 to 2 raises it by 2.
        If hslBar1A.Value < nBeforeVal(0) Then
            '　小さくなった場合
            hslBar2A.Maximum = hslBar2A.Maximum + (nBeforeVal(0) - hslBar1A.Value)
        End If

        '部分計測との連動
        hslBar1P.Minimum = hslBar1A.Value
        ' This fires hslBar1P_ValueChanged against the old nBeforeVal(1); the next lines then
        ' overwrite what that handler set, putting the partial window at the overall start with
        ' the overall width as its limit.
        hslBar1P.Value = hslBar1A.Value
        hslBar2P.Maximum = CInt(Val(lblSectionA.Text))
        nBeforeVal(1) = hslBar1P.Value
        lblDateTimeP.Text = lblDateTimeA.Text
        ' Updated last because every delta above is measured from the old value.
        nBeforeVal(0) = hslBar1A.Value

    End Sub

    Private Sub hslBar1P_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles hslBar1P.ValueChanged

        Dim dtReDt As DateTime
        Dim StrLangArea As String = sLang & IIf(sArea <> "", "-" & sArea, "")
        Dim strLang As New System.Globalization.CultureInfo(StrLangArea, True)

        '初期表示中は処理を行わない
        If bChange = False Then
            Exit Sub
        End If

        '開始日時の変更
        dtReDt = DateAdd(DateInterval.Hour, (hslBar1P.Value - nBeforeVal(1)), DateTime.ParseExact(lblDateTimeP.Text, _
            ChgDateFormatNo(sLang, sArea) & " HH:mm", strLang.DateTimeFormat, Globalization.DateTimeStyles.NoCurrentDateDefault))
        dtReDt = DateAdd(DateInterval.Minute, (0 - dtReDt.Minute), dtReDt)
        dtReDt = DateAdd(DateInterval.Second, (0 - dtReDt.Second), dtReDt)
        lblDateTimeP.Text = ChgDateFormatToString(dtReDt, sLang, sArea, True, True, False)

        '１もの表示幅の変更
        If hslBar1P.Value > nBeforeVal(1) Then
            '　大きくなった場合
            If hslBar2P.Maximum > 1 Then
                ' Lowered only while the limit is above 1; raising it below has no such guard.
                hslBar2P.Maximum = hslBar2P.Maximum - (hslBar1P.Value - nBeforeVal(1))
            End If
        End If
        If hslBar1P.Value < nBeforeVal(1) Then
            '　小さくなった場合
            hslBar2P.Maximum = hslBar2P.Maximum + (nBeforeVal(1) - hslBar1P.Value)
        End If

        ' Kept as the base for the next delta.
        nBeforeVal(1) = hslBar1P.Value

    End Sub

    Private Sub hslBar2A_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles hslBar2A.ValueChanged

        '初期表示中は処理を行わない
        If bChange = False Then
            Exit Sub
        End If

        '表示幅の変更
        lblSectionA.Text = CStr(hslBar2A.Value)

        '部分計測との連動
        hslBar1P.Maximum = CInt(hslBar1P.Minimum + Val(lblSectionA.Text) - 1)
        ' Above, the partial start's Maximum becomes its minimum plus the width less one, e.g.
        ' minimum 5 and width 10 give 14, keeping it inside the overall window; here the partial
        ' width is capped at the overall width.
        hslBar2P.Maximum = CInt(Val(lblSectionA.Text))

    End Sub

    Private Sub hslBar2P_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles hslBar2P.ValueChanged

        '初期表示中は処理を行わない
        If bChange = False Then
            Exit Sub
        End If

        '表示幅の変更
        lblSectionP.Text = CStr(hslBar2P.Value)

    End Sub


    ''' <summary>
    ''' GRAPH mode: only the overall group can be edited.
    ''' </summary>
    Private Sub rdBtnArea1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdBtnArea1.CheckedChanged

        grpBoxAll.Enabled = True
        grpBoxPart.Enabled = False

    End Sub

    ''' <summary>
    ''' AREA mode: both the overall and partial groups can be edited.
    ''' </summary>
    Private Sub rdBtnArea2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdBtnArea2.CheckedChanged

        grpBoxAll.Enabled = True
        grpBoxPart.Enabled = True

    End Sub

    ''' <summary>
    ''' Returns False after showing the message if anything throws, for example a bar value outside
    ''' its range or empty arrays.
    ''' </summary>
    Private Function DispData() As Boolean

        Dim i, j, k, l As Integer
        Dim bDiff As Boolean

        Try

            '２次用データの開始日時、終了日時の調整
            '　開始時刻を00:00:00秒に
            dtSta = tDataS(LBound(tDataS)).MeasDateTime
            ' Start is rounded down to the hour; the end is the last time plus one hour, also
            ' rounded down.
            dtSta = DateAdd(DateInterval.Minute, (0 - dtSta.Minute), dtSta)
            dtSta = DateAdd(DateInterval.Second, (0 - dtSta.Second), dtSta)
            '　終了時刻を00:00:00秒に
            dtEnd = DateAdd(DateInterval.Hour, 1, tDataS(UBound(tDataS)).MeasDateTime)
            dtEnd = DateAdd(DateInterval.Minute, (0 - dtEnd.Minute), dtEnd)
            dtEnd = DateAdd(DateInterval.Second, (0 - dtEnd.Second), dtEnd)

            ' Span in whole hours, e.g. 08:25 to 15:40 gives 08:00 to 16:00, so l is 8.
            l = CInt(DateDiff(DateInterval.Hour, dtSta, dtEnd))

            ' Labels show the raw first and last times, not the rounded ones.
            lblDataSta.Text = ChgDateFormatToString(tDataS(LBound(tDataS)).MeasDateTime, sLang, sArea, True, True, False)
            lblDataFin.Text = ChgDateFormatToString(tDataS(UBound(tDataS)).MeasDateTime, sLang, sArea, True, True, False)

            'データ種類の表示
            Select Case tDataM(0).AnalyzeMode
                ' Only tDataM(0) picks the mode; any other value leaves both radio buttons as they
                ' were.
                Case E_AnalyzeMode.GRAPH
                    rdBtnArea1.Checked = True
                Case E_AnalyzeMode.AREA
                    rdBtnArea2.Checked = True
            End Select

            '１次用データのEXISTチェック
            bDiff = False
            ' Compares record pairs for differing window starts or lengths; one mismatch sets
            ' bDiff and leaves both loops.
            For j = 0 To UBound(tDataM) - 1
                For k = 1 To UBound(tDataM)
                    If (tDataM(j).StartAll = tDataM(k).StartAll) = False Or (tDataM(j).StartPart = tDataM(k).StartPart) = False _
                        Or tDataM(j).PeriodAll <> tDataM(k).PeriodAll Or tDataM(j).PeriodPart <> tDataM(k).PeriodPart Then
                        bDiff = True
                        Exit For
                    End If
                Next
                If bDiff Then
                    Exit For
                End If
            Next j

            i = 0

            ' Defaults are used when the records disagree or when record 0 has all eight saved
            ' bounds at zero, meaning no settings were saved yet.
            If bDiff Or (tDataM(i).H1Amin = 0 And tDataM(i).H1Amax = 0 And tDataM(i).H2Amin = 0 And tDataM(i).H2Amax = 0 _
                And tDataM(i).H1Pmin = 0 And tDataM(i).H1Pmax = 0 And tDataM(i).H2Pmin = 0 And tDataM(i).H2Pmax = 0) Then
                '１次用がない場合

                hslBar1A.Minimum = 1
                ' Every bar gets the range 1..l, e.g. 1..8 for the example span.
                hslBar1A.Maximum = l
                hslBar2A.Minimum = 1
                hslBar2A.Maximum = l
                hslBar1P.Minimum = 1
                hslBar1P.Maximum = l
                hslBar2P.Minimum = 1
                hslBar2P.Maximum = l

                lblDateTimeA.Text = ChgDateFormatToString(dtSta, sLang, sArea, True, True, False)
                lblDateTimeP.Text = lblDateTimeA.Text

                lblSectionA.Text = CStr(tDataM(i).PeriodAll)
                ' Throws into the Catch when PeriodAll lies outside 1..l.
                hslBar2A.Value = CInt(tDataM(i).PeriodAll)
                lblSectionP.Text = CStr(1)
                nBeforeVal(0) = hslBar1A.Value
                nBeforeVal(1) = hslBar1P.Value

            Else
                '１次用がある場合

                hslBar1A.Minimum = tDataM(i).H1Amin
                hslBar1A.Maximum = tDataM(i).H1Amax
                hslBar2A.Minimum = tDataM(i).H2Amin
                hslBar2A.Maximum = tDataM(i).H2Amax
                hslBar1P.Minimum = tDataM(i).H1Pmin
                hslBar1P.Maximum = tDataM(i).H1Pmax
                hslBar2P.Minimum = tDataM(i).H2Pmin
                hslBar2P.Maximum = tDataM(i).H2Pmax

                lblDateTimeA.Text = ChgDateFormatToString(tDataM(i).StartAll, sLang, sArea, True, True, False)
                lblDateTimeP.Text = ChgDateFormatToString(tDataM(i).StartPart, sLang, sArea, True, True, False)

                ' Seeded before the bars move so later deltas start from the saved positions.
                nBeforeVal(0) = tDataM(i).Val1A
                nBeforeVal(1) = tDataM(i).Val1P

                ' A saved value outside the bounds set above raises an exception caught below.
                hslBar2A.Value = tDataM(i).Val2A
                hslBar2P.Value = tDataM(i).Val2P
                hslBar1A.Value = tDataM(i).Val1A
                hslBar1P.Value = tDataM(i).Val1P
                lblSectionA.Text = CStr(tDataM(i).PeriodAll)
                lblSectionP.Text = CStr(tDataM(i).PeriodPart)

            End If

            ' The warning comes after the defaults are shown, so the user sees them when warned.
            If bDiff Then
                MsgBox(rm.GetString("M1104"), vbExclamation, rm.GetString("C2"))
            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, rm.GetString("C4"))
            Return False

        End Try

        Return True

    End Function

    Private Function GetData() As Boolean

        Dim lCnt As Long
        Dim strBuff As String

        GetData = False

        ' Any runtime error jumps to GetDat_Err, which shows it and returns False.
        On Error GoTo GetDat_Err
        '1次用データ
        Erase tDataM
        Erase tDataS

        ' strBuff carries the condition in and, on failure, the error text out.
        strBuff = MakeConditionMain(_DataID) '対象データ条件文

        If objDB.MeasMain.GetData(strBuff, tDataM, lCnt, strBuff) = False Then
            MsgBox(strBuff, MSG_ICO_ERR, rm.GetString("C4"))
            Exit Function
        End If

        '2次用データを取得
        strBuff = MakeConditionForSub(_DataID) '対象データ条件文

        ' The ordering is required because DispData reads the first and last elements as the data
        ' span.
        If objDB.MeasSub.GetData(strBuff & " ORDER BY MeasDateTime, ID", tDataS, lCnt, strBuff) = False Then
            MsgBox(strBuff, MSG_ICO_ERR, rm.GetString("C4"))
            Exit Function
        End If

        ' Only the sub record count is checked; zero rows leaves nothing to display.
        If lCnt = 0 Then
            Exit Function
        End If

        Return True

GetDat_Err:
        MsgBox("GetDat_Err:" & Err.Description, MSG_ICO_ERR, rm.GetString("C4"))
        Exit Function

    End Function

    ''' <summary>
    ''' Copies the current bar state into each main record and updates it by its matching ID.
    ''' </summary>
    Private Function UpdateMeasMain() As Boolean

        Dim i As Long
        Dim strErrMessage As String

        Dim StrLangArea As String = sLang & IIf(sArea <> "", "-" & sArea, "")
        Dim strLang As New System.Globalization.CultureInfo(StrLangArea, True)

        UpdateMeasMain = False

        '---------------------------------------
        For i = LBound(tDataM) To UBound(tDataM)

            '一覧データ変更
            If rdBtnArea2.Checked Then
                tDataM(CInt(i)).AnalyzeMode = CInt(E_AnalyzeMode.AREA)
            Else
                tDataM(CInt(i)).AnalyzeMode = CInt(E_AnalyzeMode.GRAPH)
            End If
            ' Parsed with the same format the handlers and DispData used to write the labels.
            tDataM(CInt(i)).StartAll = DateTime.ParseExact(lblDateTimeA.Text, ChgDateFormatNo(sLang, sArea) & _
                " HH:mm", strLang.DateTimeFormat, Globalization.DateTimeStyles.NoCurrentDateDefault)
            tDataM(CInt(i)).PeriodAll = CLng(Val(lblSectionA.Text))
            tDataM(CInt(i)).StartPart = DateTime.ParseExact(lblDateTimeP.Text, ChgDateFormatNo(sLang, sArea) & _
                " HH:mm", strLang.DateTimeFormat, Globalization.DateTimeStyles.NoCurrentDateDefault)
            tDataM(CInt(i)).PeriodPart = CLng(Val(lblSectionP.Text))
            tDataM(CInt(i)).H1Amin = hslBar1A.Minimum
            tDataM(CInt(i)).H1Amax = hslBar1A.Maximum
            tDataM(CInt(i)).H2Amin = hslBar2A.Minimum
            tDataM(CInt(i)).H2Amax = hslBar2A.Maximum
            tDataM(CInt(i)).H1Pmin = hslBar1P.Minimum
            tDataM(CInt(i)).H1Pmax = hslBar1P.Maximum
            tDataM(CInt(i)).H2Pmin = hslBar2P.Minimum
            tDataM(CInt(i)).H2Pmax = hslBar2P.Maximum
            tDataM(CInt(i)).Val1A = hslBar1A.Value
            tDataM(CInt(i)).Val2A = hslBar2A.Value
            tDataM(CInt(i)).Val1P = hslBar1P.Value
            tDataM(CInt(i)).Val2P = hslBar2P.Value

            tDataM(CInt(i)).UpdateUserName = LoginName
            tDataM(CInt(i)).UpdateDateTime = Now
            '一覧データ更新
            If objDB.MeasMain.UpdateRecord2(tDataM(CInt(i)), _DataID(CInt(i)), "", "", strErrMessage) = False Then
                ' The loop stops at the first failed update; records already sent are not undone
                ' here.
                MsgBox(strErrMessage, MsgBoxStyle.Critical, rm.GetString("C4"))
                Exit Function
            End If

        Next i

        Return True

    End Function

    ''' <summary>
    ''' Mirrors each bar's Minimum, Value and Maximum and both nBeforeVal entries into Label1 to
    ''' Label14.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Label1.Text = hslBar1A.Minimum
        Label2.Text = hslBar1A.Value
        Label3.Text = hslBar1A.Maximum
        Label4.Text = hslBar2A.Minimum
        Label5.Text = hslBar2A.Value
        Label6.Text = hslBar2A.Maximum
        Label7.Text = hslBar1P.Minimum
        Label8.Text = hslBar1P.Value
        Label9.Text = hslBar1P.Maximum
        Label10.Text = hslBar2P.Minimum
        Label11.Text = hslBar2P.Value
        Label12.Text = hslBar2P.Maximum
        Label13.Text = CStr(nBeforeVal(0))
        Label14.Text = CStr(nBeforeVal(1))
    End Sub
End Class
