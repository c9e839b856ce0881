' Lets the user choose what a patient's report contains, then either prints it or opens it in a
' preview window. The caller fills the write-only properties before the form loads. Load then
' fills the range combo boxes from the fixed option arrays, checks the patient ID, reads the saved
' graph standard record and selects the stored choices. On print, the chosen combo indexes and
' check boxes are written back into that same record and saved through objDB before the report
' runs, so the next opening starts from the last choices. _GraphStdVal is the state shared between
' loading and printing.
Option Strict Off
Option Explicit On
Public Class frmSetPrint
    Inherits System.Windows.Forms.Form

#Region " フォームのデコード "

    'ADD 2005.01.24
    '印字する範囲（スライダー)
    'データ一覧用
    Dim BPLo() As Integer = {0, 50, 100}
    Dim BPHi() As Integer = {150, 200, 300}
    '相関図、円グラフ用
    Dim PRLo() As Integer = {0, 50, 100}
    Dim PRHi() As Integer = {150, 200, 300}
    '変動指標
    Dim DPLo() As Integer = {0, 20, 30}
    Dim DPHi() As Integer = {20, 40, 60}

    ''' <summary>
    ''' Hour spans for cmbTm, each shown with an " h" suffix, so 24 appears as "24 h". The index,
    ''' not the text, carries the choice.
    ''' </summary>
    Dim DpTm() As Integer = {12, 24, 48}

#End Region

    ''' <summary>
    ''' Values handed in through the write-only properties below and passed unchanged to the preview
    ''' form or the print object; _PatientID is also checked and used to look up the patient on
    ''' load.
    ''' </summary>
    Private _PatientID As String = ""
    Private _RiseTime As String = ""
    Private _BedTime As String = ""
    Private _DataID() As String

    ''' <summary>
    ''' Holds the graph standard record read on load. Patient-specific ranges may be copied into it,
    ''' and btnPrint_Click overwrites its print fields before saving it back.
    ''' </summary>
    Private _GraphStdVal As ControlDB.clsGraphStdVal.tGraphStdVal
    Private _Patient() As ControlDB.clsPatient.tPatient
    Private _Preview As Boolean = False
    Private _StartDate As String = ""
    Private _StartPart As String = ""
    Private _PeriodPart As Integer = 0
    Private _PeriodAll As Integer = 0

    ''' <summary>
    ''' Replaced by a fresh instance for each non-preview print and released again afterwards.
    ''' </summary>
    Dim objPrint As New clsPrintOut


    ''' <summary>
    ''' These setters must run before the form is shown, because Load reads _Preview and _PatientID.
    ''' </summary>
    Public WriteOnly Property SetPreview()
        Set(ByVal Value)
            _Preview = Value
        End Set
    End Property

    Public WriteOnly Property SetPatientID()
        Set(ByVal Value)
            _PatientID = Value
        End Set
    End Property

    Public WriteOnly Property SetRise()
        Set(ByVal Value)
            _RiseTime = Value
        End Set
    End Property

    Public WriteOnly Property SetBed()
        Set(ByVal Value)
            _BedTime = Value
        End Set
    End Property

    Public WriteOnly Property SetDataID() As String()
        Set(ByVal Value() As String)
            _DataID = Value
        End Set
    End Property

    Public WriteOnly Property StartDate() As Date
        Set(ByVal Value As Date)
            ' The date is kept as text formatted for the current language and area settings, which
            ' is the form the preview and print calls receive.
            _StartDate = ChgDateFormatToString(Value, sLang, sArea, True, True, True)
        End Set
    End Property

    Public WriteOnly Property StartPart() As Date
        Set(ByVal Value As Date)
            _StartPart = ChgDateFormatToString(Value, sLang, sArea, True, True, True)
        End Set
    End Property

    Public WriteOnly Property PeriodPart()
        Set(ByVal Value)
            _PeriodPart = Value
        End Set
    End Property

    Public WriteOnly Property PeriodAll()
        Set(ByVal Value)
            _PeriodAll = Value
        End Set
    End Property

    '********************************************************************************
    'Process   : フォーム ロード
    'Arguments : sender : 起動オブジェクト / e : イベント データを保持しているオブジェクト
    'Return    : なし
    'Create    : 2004.11.05
    '********************************************************************************
    Private Sub frmSetPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' The same form serves preview: the title and button caption switch to the preview texts.
        If _Preview = True Then
            Me.Text = rm.GetString("L2193")
            btnPrint.Text = rm.GetString("L2194")
        End If


        ' These report options start disabled. They still show the stored setting after
        ' SetComboSelect but cannot be changed here; chkOpt1, chkOpt0 and chkOptDP stay open.
        chkOpt2.Enabled = False
        chkOpt3.Enabled = False
        chkOpt4.Enabled = False
        chkOpt5.Enabled = False
        chkOpt6.Enabled = False


        ' Order matters: items must exist before SetComboSelect sets SelectedIndex, and the record
        ' lookup needs a valid patient ID, so each step runs only if the previous one returned
        ' True.
        SetCmbItem()
        If ChkPatientID() = True Then
            If GetGraphStdVal() = True Then
                SetComboSelect()
            End If
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    '********************************************************************************
    'Process   : フォームクローズイベント
    'Arguments : sender : 起動オブジェクト / e : イベント データを保持しているオブジェクト
    'Return    : なし
    'Create    : 2004.11.09
    '********************************************************************************
    Private Sub frmSetPrint_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Clears the shared reference to this form so it no longer points at a closed instance.
        fmSetPrint = Nothing
    End Sub

    '********************************************************************************
    'Process   : クローズボタン クリック
    'Arguments : sender : 起動オブジェクト / e : イベント データを保持しているオブジェクト
    'Return    : なし
    'Create    : 2004.11.05
    '********************************************************************************
    Private Sub btnClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    '********************************************************************************
    'Process   : プリントボタン click
    'Arguments : sender : 起動オブジェクト / e : イベント データを保持しているオブジェクト
    'Return    : なし
    'Create    : 2004.11.05
    '********************************************************************************
    Private Sub btnPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPrint.Click
        Dim blnOpt(5) As Boolean
        Dim PrLo As Integer
        Dim PrHi As Integer
        Dim strErrMsg As String

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Compares the displayed values, not the indexes, because the low and high lists differ.
        ' For example, low 30 with high 20 (indexes 2 and 0) stops here with focus on cmbLo3, and
        ' so does low 20 with high 20.
        PrLo = Val(cmbLo3.Text)
        PrHi = Val(cmbHi3.Text)

        If PrLo >= PrHi Then
            MsgBox(rm.GetString("M1057"), MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, rm.GetString("C2"))
            cmbLo3.Focus()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ' blnOpt keeps the six chkOpt1 to chkOpt6 states in order and is passed only to
        ' Report_Print.
        blnOpt(0) = chkOpt1.Checked
        blnOpt(1) = chkOpt2.Checked
        blnOpt(2) = chkOpt3.Checked
        blnOpt(3) = chkOpt4.Checked
        blnOpt(4) = chkOpt5.Checked
        blnOpt(5) = chkOpt6.Checked

        ' The indexes, not the values, are stored so that SetComboSelect can restore them on the
        ' next load.
        _GraphStdVal.PrBpPulLo = cmbLo1.SelectedIndex
        _GraphStdVal.PrBpPulHi = cmbHi1.SelectedIndex
        _GraphStdVal.PrDPLo = cmbLo3.SelectedIndex
        _GraphStdVal.PrDPHi = cmbHi3.SelectedIndex
        _GraphStdVal.PrTmHi = cmbTm.SelectedIndex

        _GraphStdVal.PrnDatalist = chkOpt1.Checked
        _GraphStdVal.PrnCorrelation = chkOpt2.Checked
        _GraphStdVal.PrnHistogram = chkOpt3.Checked
        _GraphStdVal.PrnCircadian = chkOpt4.Checked
        _GraphStdVal.PrnHBI = chkOpt5.Checked
        _GraphStdVal.PrnAve = chkOpt6.Checked
        _GraphStdVal.PrnDP = chkOptDP.Checked
        _GraphStdVal.PrnMini = chkOpt0.Checked

        ' The choices are saved before printing; if the save fails, nothing is printed or
        ' previewed.
        If objDB.GraphStdVal.UpdateRecord(_GraphStdVal, strErrMsg) = False Then
            MsgBox(strErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ' Preview mode hands the same inputs to a new frmPreview shown inside the main window, and
        ' this form is only hidden, not closed.
        If _Preview = True Then
            fmPreview = New frmPreview
            With fmPreview
                .SetPatientID() = _PatientID
                .DataID() = _DataID
                .SetRise() = _RiseTime
                .SetBed() = _BedTime
                .StartDate = _StartDate
                .StartPart = _StartPart
                .PeriodAll = _PeriodAll
                .PeriodPart = _PeriodPart
                .MdiParent = fmMain
                .Show()
                ' chkOpt0 selects the mini report for the preview as well.
                .PrintPreview(IIf(chkOpt0.Checked = True, True, False))
            End With
            Me.Hide()
        Else
            objPrint = New clsPrintOut
            With objPrint

                If objPrint Is Nothing Then
                    Exit Sub
                End If

                ' The mini report takes only the range choices and the DP flag, not the blnOpt
                ' set.
                If chkOpt0.Checked = True Then
                    ' Indexes are passed plus one, so the first item of each box, such as "0" in
                    ' cmbLo1, arrives as 1.
                    .MiniReport_Print(_PatientID, _
                                      _RiseTime, _
                                      _BedTime, _
                                      _DataID, _
                                      chkOptDP.Checked, _
                                      cmbLo1.SelectedIndex + 1, _
                                      cmbHi1.SelectedIndex + 1, _
                                      cmbLo3.SelectedIndex + 1, _
                                      cmbHi3.SelectedIndex + 1, _
                                      cmbTm.SelectedIndex + 1, _
                                      _StartDate, _
                                      _StartPart, _
                                      _PeriodPart, _
                                      _PeriodAll)
                Else
                    ' The full report gets the six options plus the same one-based range indexes.
                    .Report_Print(_PatientID, _
                                  _RiseTime, _
                                  _BedTime, _
                                  _DataID, _
                                  blnOpt, _
                                  chkOptDP.Checked, _
                                  cmbLo1.SelectedIndex + 1, _
                                  cmbHi1.SelectedIndex + 1, _
                                  cmbLo3.SelectedIndex + 1, _
                                  cmbHi3.SelectedIndex + 1, _
                                  cmbTm.SelectedIndex + 1, _
                                  _StartDate, _
                                  _StartPart, _
                                  _PeriodPart, _
                                  _PeriodAll)
                End If
            End With
            objPrint = Nothing
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    '********************************************************************************
    'Process   : コンボボックスの値を設定
    'Arguments : なし
    'Return    : True：正常終了 / False：異常終了
    'Create    : 2004.11.04
    '********************************************************************************
    Private Function SetCmbItem() As Boolean
        Dim i As Long
        Try

            With Me

                ' Values are added in array order, so item index i in each box matches index i in
                ' its option array.
                For i = 0 To UBound(BPLo)
                    .cmbLo1.Items.Add(Format(BPLo(i), ""))
                Next

                For i = 0 To UBound(BPHi)
                    .cmbHi1.Items.Add(Format(BPHi(i), ""))
                Next

                For i = 0 To UBound(DPLo)
                    .cmbLo3.Items.Add(Format(DPLo(i), ""))
                Next

                For i = 0 To UBound(DPHi)
                    .cmbHi3.Items.Add(Format(DPHi(i), ""))
                Next

                For i = 0 To UBound(DpTm)
                    .cmbTm.Items.Add(Format(DpTm(i), "") & " " & "h")
                Next

            End With

        Catch ex As Exception
            MsgBox("frmSetPrint:SetCmbItem:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
            Return False
        End Try

        Return True
    End Function

    '********************************************************************************
    'Process   : PatientIDの存在チェック
    'Arguments : なし
    'Return    : True：正常終了 / False：異常終了
    'Create    : 2004.11.04
    '********************************************************************************
    Private Function ChkPatientID() As Boolean
        Try
            ' An ID that is not set, or that parses to zero, falls through to the disabling code
            ' below. A non-numeric ID makes CDbl throw and returns False from the Catch with the
            ' controls left enabled.
            If _PatientID = Nothing Then
                '""が渡ってきた場合の処理
            ElseIf CDbl(_PatientID) = 0 Then
            Else
                Return True
            End If
        Catch ex As Exception
            MsgBox("frmSetPrint:ChkPatientID:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
            Return False
        End Try

        ' With no usable patient, the range boxes, report options and print button are disabled,
        ' so nothing can be printed from this form.
        grpBoxOpt1.Enabled = False
        grpBoxOpt2.Enabled = False
        chkOpt1.Enabled = False
        chkOpt2.Enabled = False
        chkOpt3.Enabled = False
        chkOpt4.Enabled = False
        chkOpt5.Enabled = False
        chkOpt6.Enabled = False
        cmbLo1.Enabled = False
        cmbHi1.Enabled = False
        cmbLo3.Enabled = False
        cmbHi3.Enabled = False
        cmbTm.Enabled = False
        btnPrint.Enabled = False

        MsgBox(rm.GetString("M1092"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
        Return False
    End Function

    '********************************************************************************
    'Process   : データの取得
    'Arguments : なし
    'Return    : True：正常終了 / False：異常終了
    'Create    : 2004.11.05
    '********************************************************************************
    Private Function GetGraphStdVal() As Boolean
        ' lngCnt is reused: after the patient query it holds that query's row count.
        Dim lngCnt As Long
        Dim strErrMsg As String

        Try
            '最新のグラフ基準値情報を取得（１レコード取得される）
            If objDB.GraphStdVal.GetData(_GraphStdVal, lngCnt, strErrMsg) = False Then
                MsgBox(strErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
                Return False
            End If

            ' The ID goes through CDbl and is written with the invariant culture, so the number in
            ' the SQL text uses no locale-specific formatting; "12" becomes 12.
            If objDB.Patient.GetData("WHERE ID = " & CDbl(_PatientID).ToString(System.Globalization.CultureInfo.InvariantCulture), _Patient, lngCnt, strErrMsg) = False Then
                MsgBox(strErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
                Return False
            End If

            ' Anything other than exactly one matching patient returns False without a message, so
            ' SetComboSelect is skipped and the boxes stay unselected.
            If lngCnt <> 1 Then
                Return False
            Else
                ' When the patient's TmHi is not its default value, all seven range fields from
                ' the patient replace the general standard values in the record. Otherwise the
                ' standard values stay in place.
                If _Patient(0).TmHi <> Nothing Then
                    _GraphStdVal.BpLo = _Patient(0).BpLo
                    _GraphStdVal.BpHi = _Patient(0).BpHi
                    _GraphStdVal.PulLo = _Patient(0).PulLo
                    _GraphStdVal.PulHi = _Patient(0).PulHi
                    _GraphStdVal.DpLo = _Patient(0).DpLo
                    _GraphStdVal.DpHi = _Patient(0).DpHi
                    _GraphStdVal.TmHi = _Patient(0).TmHi
                End If
            End If

        Catch ex As Exception
            MsgBox("frmSetPrint:GetGraphStdVal:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
            Return False
        End Try

        Return True
    End Function

    '********************************************************************************
    'Process   : コンボボックス、チェックボックスの値を設定
    'Arguments : なし
    'Return    : True：正常終了 / False：異常終了
    'Create    : 2004.11.04
    '********************************************************************************
    Private Function SetComboSelect() As Boolean
        Try
            ' A stored index outside a box's three items makes the SelectedIndex setter throw.
            ' Control then lands in the Catch, leaving the later boxes and check boxes unset.
            cmbLo1.SelectedIndex = _GraphStdVal.PrBpPulLo
            cmbHi1.SelectedIndex = _GraphStdVal.PrBpPulHi
            cmbLo3.SelectedIndex = _GraphStdVal.PrDPLo
            cmbHi3.SelectedIndex = _GraphStdVal.PrDPHi
            cmbTm.SelectedIndex = _GraphStdVal.PrTmHi

            chkOpt1.Checked = _GraphStdVal.PrnDatalist
            chkOpt2.Checked = _GraphStdVal.PrnCorrelation
            chkOpt3.Checked = _GraphStdVal.PrnHistogram
            chkOpt4.Checked = _GraphStdVal.PrnCircadian
            chkOpt5.Checked = _GraphStdVal.PrnHBI
            chkOpt6.Checked = _GraphStdVal.PrnAve
            ' Setting chkOpt0 here raises chkOpt0_CheckedChanged whenever the value changes, so
            ' the stored mini report choice also decides which controls are enabled.
            chkOpt0.Checked = _GraphStdVal.PrnMini
            chkOptDP.Checked = _GraphStdVal.PrnDP

        Catch ex As Exception
            MsgBox("frmSetPrint:SetComboSelect:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
        End Try
    End Function

    Private Sub chkOpt0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOpt0.CheckedChanged
        ' MiniReport_Print takes no blnOpt options, so chkOpt1 and grpBoxOpt3 are disabled while
        ' chkOpt0 is checked and enabled again when it is cleared.
        grpBoxOpt3.Enabled = Not chkOpt0.Checked
        chkOpt1.Enabled = Not chkOpt0.Checked
    End Sub

End Class
