' Implements a patient-measurement search form that can also export the measurements a user
' selects. Callers set the export mode and group through the write-only properties before the form
' loads, because Load reads both values; GoSearch can then run a search over all dates. SearchData
' filters patients by chart number, name and group, reads each patient's measurements into one
' flat array, and writes them to the grid with patient ID and measurement ID in columns 3 and 4.
' ExportData reads those columns back from the selected rows and hands them to
' objImport.ExportsFile. Outside export mode, a cell click passes the row to fmDspPatient instead.
Option Strict Off
Option Explicit On

Imports ControlDB.clsPatient.tPatient
Imports FarPoint.Win.Spread


Partial Public Class frmSearchAndExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One grid row per measurement: the patient fields are copied into every row for that patient,
    ''' so the grid needs no second lookup when it is filled.
    ''' </summary>
    Private Structure tDataPM
        Dim KarteNo As String
        Dim NameLast As String
        Dim NameFirst As String
        Dim MeasDate As String
        Dim PatientID As Integer
        Dim MeasID As Integer
    End Structure


    '外部から呼ばれるプロパティ 出力モードをセットする
    WriteOnly Property SetExportMode() As Object
        Set(ByVal Value As Object)
            ' Load reads bExport, so this must be set before the form is shown for the export
            ' controls and multi-select to appear.
            bExport = CBool(Value)
        End Set
    End Property

    ''' <summary>
    ''' A value of -1 means no group; any other value is matched against the ID combo's text when
    ''' Load or GoSearch runs.
    ''' </summary>
    WriteOnly Property SetGroup() As Object
        Set(ByVal Value As Object)
            '基準データをグループのみ
            nGroupID = CInt(Value)
        End Set
    End Property

    '外部から呼ばれる検索のみの処理
    Function GoSearch() As Boolean
        ' Reapplies the group because the property may have changed after Load, then searches with
        ' bAll = True, so the date pickers are ignored.
        Try
            If nGroupID = -1 Then
                ' グループ「選択なし」
                cmbGroupID.SelectedIndex = 0
            Else
                '基準データのグループ番号からコンボボックスインデックスへの変換
                cmbGroupID.SelectedIndex = cmbGroupID.FindStringExact(nGroupID.ToString())
            End If

            'リサーチ処理
            Call SearchData(True, dtpStart.Value, dtpEnd.Value)

        Catch ex As Exception
            MsgBox("frmSearchAndExport:SetExportMode:" & ex.Message, MsgBoxStyle.Exclamation, rm.GetString("C4"))
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Order matters here: SetCombo must fill both combos before the group index is set, and
    ''' bExport must already hold the caller's mode.
    ''' </summary>
    Private Sub frmSearchAndExport_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Dim tmpFolder As String

            With dtpStart
                .Format = DateTimePickerFormat.Custom
                .CustomFormat = ChgDateFormatNo(sLang, sArea)
            End With
            With dtpEnd
                .Format = DateTimePickerFormat.Custom
                .CustomFormat = ChgDateFormatNo(sLang, sArea)
            End With

            With vasDisp2
                With .ActiveSheet
                    .Columns(0).Label = rm.GetString("L2095")
                    .Columns(1).Label = rm.GetString("L2094")
                    .Columns(2).Label = rm.GetString("L2098")
                End With
            End With
            SetCombo()

            'Spreadをクリアする
            With vasDisp2
                .ActiveSheet.RowCount = 0

                ' In export mode the grid allows several rows to be selected, and the export
                ' buttons and options are shown; otherwise those controls keep their designer
                ' state.
                If bExport = True Then
                    '出力モードにする
                    .ActiveSheet.OperationMode = FarPoint.Win.Spread.OperationMode.MultiSelect
                    btnExport.Enabled = True
                    btnExport.Visible = True
                    grpBox1.Visible = True
                    rdbSel1.Enabled = True
                    rdbSel1.Visible = True
                    rdbSel2.Enabled = True
                    rdbSel2.Visible = True
                    grpBox2.Visible = True
                    rdbFormat1.Enabled = True
                    rdbFormat1.Visible = True
                    rdbFormat2.Enabled = True
                    rdbFormat2.Visible = True
                    Me.Text = rm.GetString("L2073")
                End If
            End With

            '検索カテゴリーをクリアする
            txtKarte.Text = ""
            txtNameLast.Text = ""
            txtNameFirst.Text = ""

            '基準データをグループのみ
            If nGroupID = -1 Then
                ' グループ「選択なし」
                cmbGroupID.SelectedIndex = 0
            Else
                '基準データのグループ番号からコンボボックスインデックスへの変換
                cmbGroupID.SelectedIndex = cmbGroupID.FindStringExact(nGroupID.ToString())
            End If

            ' Any INI value other than "2" selects format 1. Setting Checked raises the
            ' CheckedChanged handlers, which write the choice back when the check actually
            ' changes.
            tmpFolder = ReadIni(_LocalIniPath, "ExportMode", "Mode")
            Select Case tmpFolder
                Case "1"
                    rdbFormat1.Checked = True
                Case "2"
                    rdbFormat2.Checked = True
                Case Else
                    rdbFormat1.Checked = True
            End Select


        Catch ex As Exception
            MsgBox("frmSearchAndExport:FrmSearchAndExport_Load:" & ex.Message, MsgBoxStyle.Exclamation, rm.GetString("C4"))
        Finally
            Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub


    Private Sub frmSearchAndExport_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        ' Clears the shared reference so it no longer points at this closed form.
        fmSearchAndExport = Nothing
    End Sub


    Private Sub btnClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub


    ''' <summary>
    ''' The order check compares only the date parts, so a start later in the day than the end on
    ''' the same date still passes.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSearch.Click
        'データの選択を行う時
        If rdbDate2.Checked = True Then
            '開始・終了日の前後を逆にした場合
            If dtpEnd.Value.Date < dtpStart.Value.Date Then
                MsgBox(rm.GetString("M1088"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
                dtpStart.Focus()
                Exit Sub
            End If
        End If

        ' rdbDate1 means all dates, so its checked state is passed as bAll; the picker values are
        ' then unused.
        Call SearchData(rdbDate1.Checked, dtpStart.Value, dtpEnd.Value)
    End Sub


    Private Sub btnExport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnExport.Click
        Dim nExportFormat As Integer

        ' If neither format button is checked, nExportFormat stays 0 and is passed on as is.
        If rdbFormat1.Checked = True Then nExportFormat = 1
        If rdbFormat2.Checked = True Then nExportFormat = 2

        Call ExportData(rdbSel1.Checked, nExportFormat)
    End Sub


    Private Sub vasDisp2_CellClick(ByVal eventSender As Object, ByVal eventArgs As FarPoint.Win.Spread.CellClickEventArgs) Handles vasDisp2.CellClick
        Try
            '出力モードの場合は処理をしない
            If bExport = True Then Exit Sub

            Dim sPatID As String
            Dim sDateTime As String
            Dim dDateTime As Date

            With vasDisp2
                ' Column 3 holds the patient ID and column 2 holds the date without its last three
                ' characters, so ":00" is appended before converting it back.
                sPatID = .ActiveSheet.GetText(eventArgs.Row, 3)
                sDateTime = .ActiveSheet.GetText(eventArgs.Row, 2)
                ' A blank patient ID means the row has no data, so nothing is shown.
                If sPatID.Trim = "" Then Exit Sub
            End With

            ' The click only updates an already open patient display form; it never opens one.
            If fmDspPatient Is Nothing Then Exit Sub

            dDateTime = ChgDateFormatToDate(sDateTime & ":00", sLang, sArea)
            fmDspPatient.SetPersonAndData(sPatID, dDateTime)

        Catch ex As Exception
            MsgBox("frmSearchAndExport:vasDisp2_CellClick:" & ex.Message, MsgBoxStyle.Exclamation, rm.GetString("C4"))
        End Try
    End Sub


    Private Sub txtYYs_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        ChkKeyPressInt(eventArgs)
    End Sub


    Private Sub txtYYe_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        ChkKeyPressInt(eventArgs)
    End Sub


    Private Sub txtMMs_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        ChkKeyPressInt(eventArgs)
    End Sub


    Private Sub txtMMe_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        ChkKeyPressInt(eventArgs)
    End Sub


    Private Sub txtDDs_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        ChkKeyPressInt(eventArgs)
    End Sub


    Private Sub txtDDe_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        ChkKeyPressInt(eventArgs)
    End Sub


    Private Sub txtKarte_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtKarte.Enter
        TextSelect(txtKarte)
    End Sub


    Private Sub txtNameLast_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNameLast.Enter
        TextSelect(txtNameLast)
    End Sub


    Private Sub txtNameFirst_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNameFirst.Enter
        TextSelect(txtNameFirst)
    End Sub


    'リサーチ処理
    Private Function SearchData(ByVal bAll As Boolean, ByVal dtSt As Date, ByVal dtEd As Date) As Boolean
        ' sSQL starts empty, so the first filter adds "WHERE" and each later filter adds " AND".
        Dim sSQL As String
        Dim lCount As Long
        Dim sSort As String

        Dim Pat() As ControlDB.clsPatient.tPatient
        Dim tmpData() As tDataPM
        Dim i As Integer
        Dim j As Integer
        Dim sMessage As String

        Try
            Cursor = System.Windows.Forms.Cursors.WaitCursor

            'Spreadをクリアする
            With vasDisp2
                .ActiveSheet.RowCount = 0
            End With

            'SQL文の作成
            If txtKarte.Text.Trim <> "" Then
                ' Single quotes are doubled so input containing an apostrophe stays inside the SQL
                ' string literal. The trailing % makes each text field a prefix match.
                sSQL = sSQL & IIf(sSQL = "", "WHERE", " AND") & " KarteNO LIKE '" & txtKarte.Text.Trim.Replace("'", "''") & "%'"
            End If
            If txtNameLast.Text.Trim <> "" Then
                sSQL = sSQL & IIf(sSQL = "", "WHERE", " AND") & " LastName LIKE '" & txtNameLast.Text.Trim.Replace("'", "''") & "%'"
            End If
            If txtNameFirst.Text.Trim <> "" Then
                sSQL = sSQL & IIf(sSQL = "", "WHERE", " AND") & " FirstName LIKE '" & txtNameFirst.Text.Trim.Replace("'", "''") & "%'"
            End If

            ' The blank first entry of the ID combo formats to an empty string, so "no group" adds
            ' no FolderID filter.
            If Format(cmbGroupID.SelectedItem) <> "" Then
                sSQL = sSQL & IIf(sSQL = "", "WHERE", " AND") & " FolderID = " & Format(cmbGroupID.SelectedItem)
            End If

            If bAll = False Then
                ' The upper bound is the day after the end date with "<", so the whole end day is
                ' included. For example, a range ending on the 5th keeps times before the start of
                ' the 6th. sSort begins with AND because it follows the PatientID condition.
                sSort = "AND (MeasDateTime >= #" & ChgDateFormat2(dtSt, True) & "# AND MeasDateTime < #" & ChgDateFormat2(DateAdd("d", 1, dtEd), True) & "#)"
            End If


            '患者テーブルの情報を取得する
            If objDB.Patient.GetData(sSQL & " ORDER BY KarteNo, LastName, FirstName", Pat, lCount, sMessage) = False Then
                Cursor = System.Windows.Forms.Cursors.Default
                MsgBox(sMessage, MsgBoxStyle.Critical, rm.GetString("C4"))
                Return False
            End If

            'データがなければそのまま抜ける
            If lCount = 0 Then
                Cursor = System.Windows.Forms.Cursors.Default
                Exit Function
            End If

            ' lCount is nonzero here, so Pat holds at least one patient for UBound.
            For i = 0 To UBound(Pat)
                ' When bAll is True, sSort is empty, so every measurement of the patient is read.
                ' Measurements are read newest first within each patient, and patients stay in
                ' chart-number and name order.
                If objDB.MeasMain.CreateRecordSet("WHERE PatientID = " & Pat(i).ID & " " & sSort & " ORDER BY MeasDateTime DESC", sMessage) = False Then
                    Cursor = System.Windows.Forms.Cursors.Default
                    MsgBox(sMessage, MsgBoxStyle.Critical, rm.GetString("C4"))
                    Return False
                End If

                Do While objDB.MeasMain.Read("")
                    ' The array grows by one per measurement read; j counts rows across all
                    ' patients and ends as the total row count.
                    ReDim Preserve tmpData(j)

                    'データを取得する
                    tmpData(j).KarteNo = Pat(i).KarteNO
                    tmpData(j).NameLast = Pat(i).LastName
                    tmpData(j).NameFirst = Pat(i).FirstName
                    tmpData(j).MeasDate = ChgDateFormatToString(objDB.MeasMain.MeasDateTime, sLang, sArea, True, True, True)
                    tmpData(j).PatientID = Pat(i).ID
                    tmpData(j).MeasID = objDB.MeasMain.ID

                    j = j + 1
                Loop
                ' Each patient's reader is closed before the next CreateRecordSet opens another.
                objDB.MeasMain.CloseReader("")
            Next i

            ' tmpData stays Nothing when the patients have no measurements in range, leaving the
            ' grid at zero rows.
            If Not IsNothing(tmpData) Then
                'データを表示する
                With vasDisp2
                    'Spreadの件数を設定（あらかじめ設定することによりスクロールバー作成）
                    .ActiveSheet.RowCount = j

                    ' Layout is suspended while every cell is written and resumed once at the end.
                    .SuspendLayout()
                    For i = 0 To j - 1
                        .ActiveSheet.SetRowHeight(i, 18)
                        .ActiveSheet.SetText(i, 0, tmpData(i).KarteNo)
                        ' Japanese and Chinese show the last name first; every other language
                        ' shows the first name first.
                        Select Case sLang
                            Case "ja", "zh"
                                .ActiveSheet.SetText(i, 1, tmpData(i).NameLast & " " & tmpData(i).NameFirst)
                            Case Else
                                .ActiveSheet.SetText(i, 1, tmpData(i).NameFirst & " " & tmpData(i).NameLast)
                        End Select
                        ' Drops the last three characters of the formatted date.
                        ' vasDisp2_CellClick appends ":00" before parsing, so the two must stay in
                        ' step.
                        .ActiveSheet.SetText(i, 2, tmpData(i).MeasDate.Substring(0, tmpData(i).MeasDate.Length - 3))
                        ' Columns 3 and 4 carry the IDs that CellClick and ExportData read back.
                        .ActiveSheet.SetText(i, 3, CStr(tmpData(i).PatientID))
                        .ActiveSheet.SetText(i, 4, CStr(tmpData(i).MeasID))
                    Next
                    .ResumeLayout()
                End With
            End If


        Catch ex As Exception
            ' Resumes layout in case the exception came after SuspendLayout, so the grid is not
            ' left suspended.
            vasDisp2.ResumeLayout()
            Cursor = System.Windows.Forms.Cursors.Default
            MsgBox("frmSearchAndExport:SearchData:" & ex.Message, MsgBoxStyle.Exclamation, rm.GetString("C4"))
            Return False
        End Try
        Cursor = System.Windows.Forms.Cursors.Default
        Return True
    End Function


    'エクスポート処理
    Private Function ExportData(ByVal bMulti As Boolean, ByVal nFormatMode As Integer) As Boolean
        Dim j As Integer
        Dim nCount As Integer
        Dim nErrCount As Integer
        Dim sKarteNo(1) As String
        Dim sMeasID(1) As String
        Dim sKanjya As String
        Dim sSoku As String
        Dim i As Integer

        Try
            'Spreadでカルテ番号の行が選択されているか確認する
            With vasDisp2
                ' A row counts as selected when its column 0 cell is selected. The first pass only
                ' rejects an export with no selection.
                For j = 0 To .ActiveSheet.RowCount - 1
                    If .ActiveSheet.IsSelected(j, 0) = True Then
                        nCount = nCount + 1
                    End If
                Next j
                If nCount = 0 Then
                    MsgBox(rm.GetString("M1089"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
                    Return False
                End If
            End With

            'Spreadでカルテ番号が空欄でないか確認する
            nCount = 0
            With vasDisp2
                ' The second pass counts selected rows with a chart number, and rejects the export
                ' if any selected row has a blank one.
                For i = 0 To .ActiveSheet.RowCount - 1
                    If .ActiveSheet.IsSelected(i, 0) = True Then
                        If .ActiveSheet.GetText(i, 0) = "" Then
                            nErrCount = nErrCount + 1
                        Else
                            nCount = nCount + 1
                        End If
                    End If
                Next i
                If nErrCount <> 0 Then
                    MsgBox(rm.GetString("M1030"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
                    Return False
                End If
            End With
            'Spreadから2個以下のカルテ番号が選択されているか確認する
            If bMulti = False Then
                ' Single mode allows one or two selected rows. Two rows must share a chart number,
                ' and both measurement IDs then go to a single ExportsFile call.
                If nCount > 2 Then
                    MsgBox(rm.GetString("M1090"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
                    Return False
                End If
                ' sKarteNo and sMeasID hold two entries (indices 0 and 1), which is enough because
                ' more than two selections were rejected above.
                nCount = 0
                With vasDisp2
                    For i = 0 To .ActiveSheet.RowCount - 1
                        If .ActiveSheet.IsSelected(i, 0) = True Then
                            sKarteNo(nCount) = .ActiveSheet.GetText(i, 0)
                            sMeasID(nCount) = .ActiveSheet.GetText(i, 4)
                            nCount = nCount + 1
                        End If
                    Next i

                    '2名選んだ場合、カルテ番号が違うか調べる
                    If (nCount = 2) And Not (sKarteNo(0) = sKarteNo(1)) Then
                        MsgBox(rm.GetString("M1091"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
                        Return False
                    End If
                End With
            End If

            '1人を出力する場合
            If bMulti = False Then
                If nCount = 2 Then
                    ' The second measurement ID is passed as -1 when only one row is selected.
                    objImport.ExportsFile(sKarteNo(0), nFormatMode, CLng(sMeasID(0)), CLng(sMeasID(1)))
                Else
                    objImport.ExportsFile(sKarteNo(0), nFormatMode, CLng(sMeasID(0)), -1)
                End If
            Else
                '選択されたデータを全てエクスポートする
                If bMulti = True Then
                    ' Each selected row becomes its own ExportsFile call, with -1 as the second
                    ' measurement ID. Chart numbers may differ between rows here.
                    With vasDisp2
                        For i = 0 To .ActiveSheet.RowCount - 1
                            If .ActiveSheet.IsSelected(i, 0) = True Then
                                sKanjya = .ActiveSheet.GetText(i, 0)
                                sSoku = .ActiveSheet.GetText(i, 4)     '測定ＩＤ
                                objImport.ExportsFile(sKanjya, nFormatMode, CLng(sSoku), -1)
                            End If
                        Next i
                    End With
                End If
            End If


            ' When an exception is caught, no value is assigned, so the function returns False.
            Return True
        Catch ex As Exception
            MsgBox("frmSearchAndExport:ExportData:" & ex.Message, MsgBoxStyle.Exclamation, rm.GetString("C4"))
        End Try
    End Function


    'グループコンボボックスをセットする
    Private Function SetCombo() As Boolean
        Dim sMessage As String
        Dim i As Integer
        Dim tmpdata() As ControlDB.clsFolder.tFolder

        Try
            ' Only folders with Exempt = false are listed, ordered by ID.
            If objDB.Folder.GetData("WHERE Exempt = false ORDER BY ID", tmpdata, sMessage) = False Then
                MsgBox(sMessage, MsgBoxStyle.Critical, rm.GetString("C4"))
                Return False
            End If
            'コンボボックスアイテム最上段に「指定なし」を追加
            cmbGroupName.Items.Add(rm.GetString("L2165"))
            cmbGroupID.Items.Add("")
            For i = 0 To UBound(tmpdata)
                cmbGroupName.Items.Add(tmpdata(i).Name)
                cmbGroupID.Items.Add(tmpdata(i).ID)
            Next
        Catch ex As Exception
            MsgBox("frmSearchAndExport:SetCombo:" & ex.Message, MsgBoxStyle.Exclamation, rm.GetString("C4"))
        End Try
        Return True
    End Function


    Private Sub cmbGroupID_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbGroupID.SelectedIndexChanged
        ' Each combo mirrors the other's index. Assigning an index a combo already holds does not
        ' change it, so the mirroring settles after one round.
        cmbGroupName.SelectedIndex = cmbGroupID.SelectedIndex
    End Sub


    Private Sub cmbGroupName_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbGroupName.SelectedIndexChanged
        cmbGroupID.SelectedIndex = cmbGroupName.SelectedIndex
    End Sub


    Private Sub rdbDate1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rdbDate1.CheckedChanged
        ' The All-dates option disables the pickers, matching SearchData ignoring them when bAll
        ' is True.
        dtpStart.Enabled = False
        dtpEnd.Enabled = False
    End Sub


    Private Sub rdbDate2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rdbDate2.CheckedChanged
        dtpStart.Enabled = True
        dtpEnd.Enabled = True
    End Sub


    Private Sub rdbFormat1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rdbFormat1.CheckedChanged
        If rdbFormat1.Checked = True Then
            ' Saves the chosen format so the next Load restores it.
            WriteIni(_LocalIniPath, "ExportMode", "Mode", "1")
        End If
    End Sub


    Private Sub rdbFormat2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rdbFormat2.CheckedChanged
        If rdbFormat2.Checked = True Then
            WriteIni(_LocalIniPath, "ExportMode", "Mode", "2")
        End If
    End Sub


End Class
