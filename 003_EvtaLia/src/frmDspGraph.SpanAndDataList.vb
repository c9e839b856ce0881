' Code-behind for the graph form's hit bar, axis-span controls, exclusion checkbox, reset button
' and measurement data list. Pressing on the hit bar records its location in StartRect, and
' releasing it uses that location to pick a data point, which is then highlighted in the list.
' Changes to the span, exclusion or reset controls redraw the graph through DispDrawGraph and then
' save the combo selections to the patient record through SetSpanToPatient. Redrawing only happens
' in the Trend, HBIAnalysis and AveTrend draw modes, and the bBackToStdFlg and bFirstDraw flags
' suppress redraws at set moments.
Option Strict Off
Option Explicit On

Partial Public Class frmDspGraph
    Inherits System.Windows.Forms.Form

#Region "メンバー変数定義"

    '保持用

    'ｽﾌﾟﾚｯﾄﾞﾃﾞｰﾀﾘｽﾄ時の１ページの行数

    '初回描画判定フラグ(2006/05/17)

#End Region

    ''' <summary>
    ''' Only a left-button press is handled; it stores the bar's location so that MouseUp can
    ''' convert the release point and can put the bar back if the point is rejected.
    ''' </summary>
    Private Sub picHitBar_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHitBar.MouseDown
        Try
            If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

            ' StartRect keeps the location from the time of the press, even if the bar is moved
            ' before release.
            StartRect.X = picHitBar.Location.X
            StartRect.Y = picHitBar.Location.Y
        Catch ex As Exception
            MsgBox("frmDspGraph:picHitBar_MouseDown:" & ex.Message, vbCritical, rm.GetString("C4"))
        End Try
    End Sub

    Private Sub picHitBar_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHitBar.MouseUp
        Dim DP As Integer '(2006/05/17)追加

        Try
            If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

            Dim ClickXPos As Integer

            ' ｸﾘｯｸした場所のX座標を取得
            ClickXPos = StartRect.X + e.X

            ' e.X is relative to the hit bar, so it is added to the bar's stored X to get the X in
            ' the parent's coordinates; for example, a bar at X=120 released at e.X=3 gives 123. A
            ' result of -1 is treated as no data point there.
            DP = _GraphMng.ScrollBarMoveDataPoint(picGraph, ClickXPos, e.Y)
            If DP = -1 Then
                ' それ以外なら元の位置に戻す
                picHitBar.Location = StartRect

            Else
                ' The bar is moved to the chosen point before HitDataPoint is updated, and the
                ' list row colour is then set from that same index.
                Move_HitBar(DP)

                HitDataPoint = DP
                DataListBackColorSet(HitDataPoint)
            End If

        Catch ex As Exception
            MsgBox("frmDspGraph:picHitBar_MouseUp:" & ex.Message, vbCritical, rm.GetString("C4"))
        End Try

    End Sub

    '説明:
    '    表示期間の変更・分析種別の変更時に呼ばれる。
    '
    Private Sub cmbspan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim nY2Min As Integer '*******追加 6/11
        Dim nY2Max As Integer '*******追加 6/11

        Try
            ' Redraws are done only for the Trend, HBIAnalysis and AveTrend draw modes.
            If lnDrawMode <> clsGraphManager.GraphDrawMode.Trend And _
                lnDrawMode <> clsGraphManager.GraphDrawMode.HBIAnalysis And _
                lnDrawMode <> clsGraphManager.GraphDrawMode.AveTrend Then Exit Sub
            ' btnReset sets this flag while it rewrites the combos, so each combo change does not
            ' trigger its own check and redraw; the reset does a single redraw itself.
            If bBackToStdFlg = True Then Exit Sub

            '最小値＞＝最大値の場合...............
            nY2Min = Val(cmbY2L.Text)
            ' Val reads the leading number of the text and gives 0 if there is none. A minimum of
            ' 150 with a maximum of 100, or equal values, shows a warning and stops before any
            ' redraw or save.
            nY2Max = Val(cmbY2H.Text)
            If nY2Min >= nY2Max Then
                MsgBox(rm.GetString("M1057"), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, rm.GetString("C2"))
                cmbY2L.Focus()
                Exit Sub
            End If

            'グラフの描画
            DispDrawGraph(nAnalyzeMode, sStartDate, sStartPart, nPeriodAll _
            , IIf(nAnalyzeMode = 0, 0, nPeriodPart), _
            _RiseTime, _BedTime)

            '登録されている患者情報に軸の関係の情報をセットする
            SetSpanToPatient()

            '平均が表示されている時は色を戻さない
            If lnDrawMode <> clsGraphManager.GraphDrawMode.AveTrend Then
                ' Outside AveTrend mode, the list colours are cleared, the view scrolls to the
                ' top, and iDataNoS is reset to -1.
                ChgSprColorWhite(vasMeas2)
                vasMeas2.SetViewportTopRow(0, 0)
                iDataNoS = -1
            End If
        Catch ex As Exception
            MsgBox("frmDspGraph:cmbspan_SelectedIndexChanged:" & ex.Message, vbCritical, rm.GetString("C4"))
        End Try
    End Sub

    ''' <summary>
    ''' 患者マスタに表示の為の軸の関係の情報をセットする。
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>v1.0 2006/05/15 新規作成</history>
    Private Function SetSpanToPatient() As Boolean
        ' Reads the patient row by _PatientID, copies the combo selections into it as 1-based
        ' values, and writes it back. It returns False when the row count is not exactly 1 or when
        ' an exception occurs; a failed update only shows a message and still returns True.
        Dim lngRow As Long
        Dim strErr As String
        Dim Ptn() As ControlDB.clsPatient.tPatient

        Try
            '強制排除修正時患者データのセット機能追加
            If objDB.Patient.GetData("WHERE ID = " & _PatientID, Ptn, lngRow, strErr) = False Then

                MsgBox(strErr, vbCritical, rm.GetString("C4"))
            End If

            ' If the read does not give exactly one row, the method stops before any field is
            ' written or saved.
            If lngRow <> 1 Then
                Return False
            End If

            Dim idx As Integer = 0
            ' A combo with no selection (-1) leaves the stored field as it was read; for example,
            ' index 0 is saved as 1, which btnReset reverses by subtracting 1.
            If cmbX1.SelectedIndex <> -1 Then Ptn(idx).TmHi = cmbX1.SelectedIndex + 1
            If cmbY1L.SelectedIndex <> -1 Then Ptn(idx).BpLo = cmbY1L.SelectedIndex + 1
            If cmbY1H.SelectedIndex <> -1 Then Ptn(idx).BpHi = cmbY1H.SelectedIndex + 1
            ' The pulse limits take the same Y1 combo indexes as the blood-pressure limits.
            If cmbY1L.SelectedIndex <> -1 Then Ptn(idx).PulLo = cmbY1L.SelectedIndex + 1
            If cmbY1H.SelectedIndex <> -1 Then Ptn(idx).PulHi = cmbY1H.SelectedIndex + 1
            If cmbY2L.SelectedIndex <> -1 Then Ptn(idx).DpLo = cmbY2L.SelectedIndex + 1
            If cmbY2H.SelectedIndex <> -1 Then Ptn(idx).DpHi = cmbY2H.SelectedIndex + 1

            ' Exclude is saved as the inverse of the checkbox.
            Ptn(idx).Exclude = Not chkException.Checked

            If objDB.Patient.UpdateRecord2(Ptn(0), _PatientID, "", strErr) = False Then
                MsgBox(strErr, vbCritical, rm.GetString("C4"))
            End If

        Catch ex As Exception
            MsgBox("frmDspGraph:SetSpanToPatient:" & ex.Message, vbCritical, rm.GetString("C4"))
            Return False
        End Try

        Return True
    End Function

    'グラフ表示データの選択
    Private Sub chkSelectData_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If lnDrawMode <> clsGraphManager.GraphDrawMode.Trend And _
                lnDrawMode <> clsGraphManager.GraphDrawMode.HBIAnalysis And _
                lnDrawMode <> clsGraphManager.GraphDrawMode.AveTrend Then Exit Sub
            '表示時間帯の選択/指定
            DispDrawGraph(nAnalyzeMode, sStartDate, sStartPart, nPeriodAll _
            , IIf(nAnalyzeMode = 0, 0, nPeriodPart), _RiseTime, _BedTime)

        Catch ex As Exception
            MsgBox("frmDspGraph:chkSelectData_CheckedChanged:" & ex.Message, vbCritical, rm.GetString("C4"))
        End Try
    End Sub

    ''' <summary>全て表示・強制排除を表示する/全て表示・強制排除以外を表示する</summary>
    ''' <param name="sender">引数総称：必須 autoObject</param>
    ''' <param name="e">イベント：必須 autoEventArgs</param>
    ''' <remarks></remarks>
    ''' <history>v1.0 2006/05/15 新規作成</history>
    Private Sub chkException_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkException.CheckedChanged

        Try
            ' The first CheckedChanged event is ignored and only arms the flag; every later change
            ' goes on to the mode check and the redraw.
            If bFirstDraw = False Then
                bFirstDraw = True
                Exit Sub
            End If

            If lnDrawMode <> clsGraphManager.GraphDrawMode.Trend And _
                lnDrawMode <> clsGraphManager.GraphDrawMode.HBIAnalysis And _
                lnDrawMode <> clsGraphManager.GraphDrawMode.AveTrend Then Exit Sub


            ' In AveTrend mode, the averages are recalculated before the graph is redrawn.
            If lnDrawMode = clsGraphManager.GraphDrawMode.AveTrend Then
                CalcAndDispAverages()
            End If

            'グラフの描画
            DispDrawGraph(nAnalyzeMode, sStartDate, sStartPart, nPeriodAll, _
                          IIf(nAnalyzeMode = 0, 0, nPeriodPart), _
                          _RiseTime, _BedTime)

            SetSpanToPatient()

            If lnDrawMode <> clsGraphManager.GraphDrawMode.AveTrend Then
                ChgSprColorWhite(vasMeas2)
                vasMeas2.SetViewportTopRow(0, 0)
                iDataNoS = -1
            End If

        Catch ex As Exception
            MsgBox("frmDspGraph:chkException_CheckedChanged:" & ex.Message, vbCritical, rm.GetString("C4"))
        End Try
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Dim lngRow As Long
        Dim strErr As String
        Dim GraphStdVal As ControlDB.clsGraphStdVal.tGraphStdVal

        Try
            If objDB.GraphStdVal.GetData(GraphStdVal, lngRow, strErr) = False Then
                MsgBox(strErr, vbCritical, rm.GetString("C4"))
                Exit Sub
            End If

            ' The flag must be set before the combos are assigned so that their change handlers
            ' exit early.
            bBackToStdFlg = True

            ' The standard values are 1-based, so 1 is subtracted to get the combo index; for
            ' example, a TmHi of 3 selects index 2.
            cmbX1.SelectedIndex = GraphStdVal.TmHi - 1
            cmbY1L.SelectedIndex = GraphStdVal.BpLo - 1
            cmbY1H.SelectedIndex = GraphStdVal.BpHi - 1
            cmbY2L.SelectedIndex = GraphStdVal.DpLo - 1
            cmbY2H.SelectedIndex = GraphStdVal.DpHi - 1

            'グラフの描画
            DispDrawGraph(nAnalyzeMode, sStartDate, sStartPart, nPeriodAll _
                          , IIf(nAnalyzeMode = 0, 0, nPeriodPart), _
                          _RiseTime, _BedTime)

            SetSpanToPatient()
        Catch ex As Exception
            MsgBox("frmDspGraph:Button2_Click:" & ex.Message, vbCritical, rm.GetString("C4"))
        Finally
            ' The flag is cleared in Finally, so an exception cannot leave later span changes
            ' blocked.
            bBackToStdFlg = False
        End Try

    End Sub

    ''' <summary>
    ''' 測定データをVTASSprerad2にセットする
    ''' </summary>
    ''' <param name="dtStart">表示が始まる日付</param>
    ''' <param name="nPeriodA">表示期間</param>
    ''' <remarks></remarks>
    ''' <history>v1.0 2006/06/16 新規作成</history>
    Private Sub Disp_DataList(ByVal dtStart As System.DateTime, ByVal nPeriodA As Integer)
        Dim nE As Integer
        Dim nRow As Integer

        Try
            If Not _MeasData Is Nothing AndAlso _MeasData.Length > 0 Then
                With vasMeas2
                    .SuspendLayout()
                    ' The sheet is emptied before refilling, so rows from an earlier call never
                    ' remain.
                    .ActiveSheet.RowCount = 0

                    For nE = 0 To _MeasData.Length - 1
                        ' ModeKorO decides which records are listed and which flag DispSprRowData
                        ' receives. Modes 1 and 2 pass True for KorO 2 or 3, and mode 2 also
                        ' passes False for KorO 1. Modes 3 and 4 pass False for KorO 1 or 3, and
                        ' mode 4 also passes True for KorO 2. Any other ModeKorO value adds no
                        ' rows.
                        Select Case _GraphStdVal.ModeKorO
                            Case 1
                                If _MeasData(nE).KorO = 2 Or _MeasData(nE).KorO = 3 Then
                                    ' Every row gets the device value from the first _MeasMain
                                    ' entry, whichever record it comes from.
                                    DispSprRowData(True, vasMeas2, _MeasData, nE, nRow, _MeasMain(0).MeasMach)
                                End If
                            Case 3
                                If _MeasData(nE).KorO = 1 Or _MeasData(nE).KorO = 3 Then
                                    DispSprRowData(False, vasMeas2, _MeasData, nE, nRow, _MeasMain(0).MeasMach)
                                End If
                            Case 2
                                If _MeasData(nE).KorO = 2 Or _MeasData(nE).KorO = 3 Then
                                    DispSprRowData(True, vasMeas2, _MeasData, nE, nRow, _MeasMain(0).MeasMach)
                                ElseIf _MeasData(nE).KorO = 1 Then
                                    DispSprRowData(False, vasMeas2, _MeasData, nE, nRow, _MeasMain(0).MeasMach)
                                End If
                            Case 4
                                If _MeasData(nE).KorO = 1 Or _MeasData(nE).KorO = 3 Then
                                    DispSprRowData(False, vasMeas2, _MeasData, nE, nRow, _MeasMain(0).MeasMach)
                                ElseIf _MeasData(nE).KorO = 2 Then
                                    DispSprRowData(True, vasMeas2, _MeasData, nE, nRow, _MeasMain(0).MeasMach)
                                End If
                        End Select
                    Next

                    .ResumeLayout()
                End With
            Else
                ' When there is no data or the array is empty, the list is left empty.
                vasMeas2.ActiveSheet.RowCount = 0
            End If

        Catch ex As Exception
            MsgBox("frmDspGraph:Disp_DataList:" & ex.Message, vbCritical, rm.GetString("C4"))
        End Try
    End Sub

End Class
