' Validates, tidies and converts the hour schedule typed into two FarPoint grids on this form, and
' handles the editing events of both grids. vasTimeSet1 serves the first pair of machine strings:
' hour in column 0, an interval choice in column 1. vasTimeSet2 serves the second pair: hour in
' column 0, minutes in column 1. SetMeasC reads up to six grid rows into a tMeasCondition2, using
' Interval -1 to mark an unused slot. ConvertTimeSet turns that record into the tTimeSet fields
' and relies on the same -1 marker. The cell-update handlers keep column 1 blank and locked
' exactly when column 0 is blank, which the later readers depend on.
Option Strict Off
Option Explicit On

Imports CommABPM.clsABPM
Partial Public Class frmSndData
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Six start/interval slots filled in grid-row order by SetMeasC. A Start is "HH:MM" or "" for
	''' a blank row, and Interval -1 means the slot was never reached. ConvertTimeSet reads
	''' IntervalMode only to decide whether to fill the first empty slot.
	''' </summary>
	Private Structure tMeasCondition2
		Dim IntervalMode As Integer 'mode measure condition
		Dim Start1 As String '}starttime
        Dim Interval1 As Integer    '}interval time
		Dim Start2 As String '}start time
        Dim Interval2 As Integer    '}interval time
		Dim Start3 As String '} start time
        Dim Interval3 As Integer    '} interval time
		Dim Start4 As String '} start time
        Dim Interval4 As Integer    '} interval time
		Dim Start5 As String '} start time
        Dim Interval5 As Integer    '} interval time
		Dim Start6 As String '} start time
        Dim Interval6 As Integer    '} interval time
	End Structure
	
	
	
	'check time set on Spread
    Private Function ChkTimeSetOnSpread2(ByVal sAutoMach As String) As Boolean
        ' Returns True only when the hours in vasTimeSet1 pass every ordering rule. On any failure
        ' it jumps to Cont, selects row tmpRet, shows a message and returns False.
        Dim j As Integer
        Dim nRow As Integer
        Dim nCount As Integer
        Dim pre_time As String
        Dim cur_time As String
        Dim tmpInterval As String
        Dim tmpRet As Integer
        Dim RowCount As Integer

        pre_time = ""
        cur_time = ""
        tmpInterval = ""

        tmpRet = 0
        ChkTimeSetOnSpread2 = False
        ' Only vasTimeSet1 is validated. The second machine pair is accepted unchecked.
        If sAutoMach = "UB-511USB" Or sAutoMach = "UA-767PC" Then Return True

        With vasTimeSet1
            nCount = 0
            RowCount = 0

            ' Counts descents, meaning a non-empty hour that is not strictly greater than the
            ' previous non-empty hour. Blank rows are skipped, so 8, blank, 6 still counts as one
            ' descent. RowCount is the number of filled hours.
            For nRow = 0 To .ActiveSheet.RowCount - 1
                cur_time = .ActiveSheet.GetText(nRow, 0)
                If pre_time <> "" And cur_time <> "" Then
                    If Val(cur_time) <= Val(pre_time) Then
                        nCount = nCount + 1
                    End If
                End If
                If cur_time <> "" Then
                    RowCount = RowCount + 1
                    pre_time = cur_time
                End If
            Next

            If nCount <= 1 Then '時刻順のエラー一個発生

                ' With exactly one descent and at least three hours, the schedule passes this step
                ' only if the last hour is smaller than the first. For example, 8, 12, 20, 2
                ' passes because 8 > 2, while 8, 12, 2, 20 fails because 8 <= 20, and the last
                ' filled row is selected.
                If nCount = 1 And RowCount > 2 Then '２つ目の時間が１つ目より小さい時、２つ目を無視する為、１つ目と最後を内部的にチェック
                    '１つめの時刻をさがす
                    For nRow = 0 To .ActiveSheet.RowCount - 1
                        pre_time = .ActiveSheet.GetText(nRow, 0)
                        If pre_time <> "" Then Exit For
                    Next nRow

                    '最後を調べる
                    For nRow = .ActiveSheet.RowCount - 1 To 0 Step -1
                        cur_time = .ActiveSheet.GetText(nRow, 0)
                        If cur_time <> "" Then
                            tmpRet = nRow
                            Exit For
                        End If
                    Next nRow

                    ' A single descent with only two hours, such as 20 then 6, skips this
                    ' comparison and goes on to the interval checks.
                    If pre_time <> "" And cur_time <> "" Then
                        If Val(pre_time) <= Val(cur_time) Then GoTo Cont  '２つめのエラーは無視してＯＫとする
                    End If
                End If


                pre_time = ""
                cur_time = ""


                'インターバルが時刻順にキャンセルできるかチェック
                For nRow = 0 To .ActiveSheet.RowCount - 1
                    pre_time = .ActiveSheet.GetText(nRow, 0)
                    tmpInterval = .ActiveSheet.GetText(nRow, 1)


                    If tmpInterval = "120" Then '0.5時間間隔の時

                        '次の時間を探す
                        For j = nRow + 1 To .ActiveSheet.RowCount - 1
                            cur_time = .ActiveSheet.GetText(j, 0)
                            If cur_time <> "" Then
                                '現在のインデックスを保存
                                tmpRet = j
                                Exit For
                            End If
                        Next j

                        ' For a row with interval "120", the gap to the next filled hour must be
                        ' even and at least 2. Row 6 followed by 9 fails because the difference 3
                        ' is odd, and row 6 followed by 7 fails because the difference is below 2.
                        ' A smaller next hour, as when wrapping past midnight, also needs an even
                        ' difference. tmpRet points at the row holding the next hour.
                        If pre_time <> "" And cur_time <> "" Then
                            If (Val(cur_time) > Val(pre_time)) Then '現在の時間が大きい時
                                If (Val(cur_time) - Val(pre_time)) < 2 Then 'オッドアワーの時
                                    GoTo Cont  '２つめのエラーは無視する
                                Else 'オッドアワーでない時
                                    'ピッタリ0.5時間間隔でなければエラー
                                    If ((Val(cur_time) - Val(pre_time)) Mod 2) <> 0 Then
                                        GoTo Cont
                                    End If
                                End If
                            ElseIf Val(cur_time) < Val(pre_time) Then '前の時間の方が大きい時
                                If ((Val(pre_time) - Val(cur_time)) Mod 2) <> 0 Then
                                    GoTo Cont    '２つめのエラーは無視する
                                End If
                            End If

                        End If

                    End If
                Next


                'さらに最後のタイミングをチェック

                For nRow = 0 To .ActiveSheet.RowCount - 1
                    ' Any row with hour "23" and interval "120" fails, and that row is selected.
                    pre_time = .ActiveSheet.GetText(nRow, 0)
                    tmpInterval = .ActiveSheet.GetText(nRow, 1)
                    If pre_time = "23" And tmpInterval = "120" Then '23時が0.5時間以外ならエラー
                        tmpRet = nRow
                        GoTo Cont
                    End If
                Next nRow

                ' This tail check runs only when at least two hours are filled.
                nCount = 0
                For nRow = 0 To .ActiveSheet.RowCount - 1
                    pre_time = .ActiveSheet.GetText(nRow, 0)
                    If pre_time <> "" Then
                        nCount = nCount + 1
                    End If
                Next

                If nCount >= 2 Then
                    ' Every path through this loop body leaves the loop, so only the bottom grid
                    ' row is examined. It fails only if it holds interval "120" with an odd hour.
                    For nRow = .ActiveSheet.RowCount - 1 To 0 Step -1
                        cur_time = .ActiveSheet.GetText(nRow, 0)
                        tmpInterval = .ActiveSheet.GetText(nRow, 1)

                        If tmpInterval = "" Then Exit For
                        If tmpInterval <> "120" Then Exit For '0.5以外は終わり
                        If Val(cur_time) Mod 2 <> 1 Then Exit For 'オッドアワーでない
                        tmpRet = nRow '0.5でオッドアワー
                        GoTo Cont
                    Next
                End If
            Else
                GoTo Cont
            End If

        End With
        ChkTimeSetOnSpread2 = True
        Exit Function

' ChkTimeSetOnSpread2 still holds False here, so each jump to this label makes the function return
' False after the message and focus change.
Cont:   '行を設定
        vasTimeSet1.ActiveSheet.SetActiveCell(tmpRet, 0)
        MsgBox(rm.GetString("M1094"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
        vasTimeSet1.Focus()

    End Function
	
	'空白行削除
	Private Function CutBlankRow(ByVal sAutoMach As String) As Boolean
        ' Moves fully blank rows (both columns empty) to the bottom of the selected grid without
        ' changing its row count, then sets a uniform row height. Only the four listed machine
        ' strings select a grid.
        Dim i, nCount As Integer
        Dim spdTimeSet As FarPoint.Win.Spread.FpSpread
        Dim si() As FarPoint.Win.Spread.SortInfo

        CutBlankRow = False

        Select Case sAutoMach
            Case "TM-2430", "TM-2431"

                spdTimeSet = vasTimeSet1

            Case "UB-511USB", "UA-767PC"

                spdTimeSet = vasTimeSet2
        End Select


        With spdTimeSet

            .SuspendLayout()

            Select Case sAutoMach
                Case "TM-2430", "TM-2431"

                    ' The loop walks upward so that removing a row never shifts a row still to be
                    ' visited, and each removed row is re-added at the end. For example, rows 5,
                    ' blank, 7 become 5, 7, blank.
                    For i = .ActiveSheet.RowCount - 1 To 0 Step -1
                        If .ActiveSheet.GetText(i, 0) = "" And .ActiveSheet.GetText(i, 1) = "" Then
                            .ActiveSheet.RemoveRows(i, 1)
                            .ActiveSheet.AddRows(.ActiveSheet.RowCount, 1)
                        End If
                    Next i

                Case "UB-511USB", "UA-767PC"

                    ' Rows are sorted by column 0 and then column 1 with the default comparer, so
                    ' fully blank rows sort to the top. Counting them and removing that many from
                    ' row 0 therefore removes exactly those blank rows.
                    ReDim si(1)
                    si(0) = New FarPoint.Win.Spread.SortInfo(0, True, System.Collections.Comparer.Default)
                    si(1) = New FarPoint.Win.Spread.SortInfo(1, True, System.Collections.Comparer.Default)

                    .ActiveSheet.SortRows(0, .ActiveSheet.RowCount, si)

                    For i = 0 To .ActiveSheet.RowCount - 1
                        If .ActiveSheet.GetText(i, 0) = "" And .ActiveSheet.GetText(i, 1) = "" Then
                            nCount += 1
                        End If
                    Next i

                    If nCount <> 0 Then
                        .ActiveSheet.RemoveRows(0, nCount)
                        .ActiveSheet.AddRows(.ActiveSheet.RowCount, nCount)
                    End If
            End Select

            '行の高さを統一
            For i = 0 To .ActiveSheet.RowCount - 1
                ' Rows added by AddRows do not get this height on their own, so every row is
                ' reset. SuspendLayout and ResumeLayout batch the repaint.
                .ActiveSheet.SetRowHeight(i, 20)
            Next i

            .ResumeLayout()

        End With
        CutBlankRow = True
    End Function
	
	''' <summary>
	''' Fills tMeasC from the selected grid. Intervals are first preset to -1, so slots beyond the
	''' grid's row count stay marked unused. Rows after the sixth are read but not stored, and Start
	''' fields of unreached slots keep their incoming values.
	''' </summary>
	Private Function SetMeasC(ByVal sAutoMach As String, ByRef tMeasC As tMeasCondition2) As Boolean
        Dim i As Long
		Dim IntervalM As String
		Dim StartM As String
		Dim strInterval As String
		Dim strStartM As String
        Dim spdTimeSet As FarPoint.Win.Spread.FpSpread
		Dim Cnt As Long
		
		SetMeasC = False
		
		tMeasC.Interval1 = -1
		tMeasC.Interval2 = -1
		tMeasC.Interval3 = -1
		tMeasC.Interval4 = -1
		tMeasC.Interval5 = -1
		tMeasC.Interval6 = -1
		
        Select Case sAutoMach
            Case "TM-2430", "TM-2431"

                spdTimeSet = vasTimeSet1

            Case "UB-511USB", "UA-767PC"

                spdTimeSet = vasTimeSet2
        End Select

		With spdTimeSet
			
			Cnt = 0
			
			For i = 0 To .ActiveSheet.RowCount - 1
				
				strInterval = .ActiveSheet.GetText(i, 0)
				
				Select Case sAutoMach
					Case "TM-2430", "TM-2431"
						
						strStartM = "00"
						StartM = spdTimeSet.ActiveSheet.GetText(i, 1)
						
						' The first grid has no minutes column, so the minute part is always "00".
						' Its interval is "00" for OFF, and otherwise the numeric value of column
						' 1. For example, hour "7" with "120" gives Start "07:00" and Interval
						' 120.
						If StartM = "OFF" Then
							IntervalM = "00"
						Else
							IntervalM = Format(Val(StartM), "##0")
						End If
					Case "UB-511USB", "UA-767PC"
						
						
						
						' In the second grid, column 1 holds minutes, formatted to two digits. The
						' interval is only a marker: "0" for a filled hour and "-1" for a blank
						' one. For example, hour "7" with minutes "30" gives Start "07:30" and
						' Interval 0.
						strStartM = Format(Val(.ActiveSheet.GetText(i, 1)), "00")

                        If strInterval = "" Then
                            IntervalM = "-1"    'No Term
                        Else
                            IntervalM = "0"
                        End If
				End Select


                ' A blank hour yields Start "". In the first grid, its cleared interval column
                ' makes Interval Val("0") = 0 rather than -1.
                If strInterval = "" Then
                    StartM = ""
                Else
                    strInterval = Format(Val(strInterval), "00")
                    StartM = strInterval & ":" & strStartM
                End If

				
				' Cnt equals the row index, so grid row n goes to slot n+1.
				Select Case Cnt
					Case 0
						tMeasC.Start1 = StartM
                        tMeasC.Interval1 = Val(IntervalM)
					Case 1
						tMeasC.Start2 = StartM
                        tMeasC.Interval2 = Val(IntervalM)
					Case 2
						tMeasC.Start3 = StartM
                        tMeasC.Interval3 = Val(IntervalM)
					Case 3
						tMeasC.Start4 = StartM
                        tMeasC.Interval4 = Val(IntervalM)
					Case 4
						tMeasC.Start5 = StartM
                        tMeasC.Interval5 = Val(IntervalM)
					Case 5
						tMeasC.Start6 = StartM
                        tMeasC.Interval6 = Val(IntervalM)
				End Select
				
				Cnt = Cnt + 1
				
			Next 
			
		End With
		
		SetMeasC = True
		
	End Function

	''' <summary>
	''' Writes the tTimeSet hour and minute fields from tMeasC. For the first machine pair, the min
	''' fields receive the interval value, not a minute count.
	''' </summary>
	Private Function ConvertTimeSet(ByVal sMach As String, ByVal tMeasC As tMeasCondition2, ByRef tTimeSet As tTimeSet) As Boolean
        Dim i As Integer
		Dim bIsExists() As Boolean
		
		ConvertTimeSet = False
		
		Select Case sMach
			Case "UB-511USB", "UA-767PC"
				
				' Each slot is passed to TranTimeSet, which receives the interval, the start text
				' and the target hour and minute fields.
				tTimeSet.nMode = 3
				
				TranTimeSet(tMeasC.Interval1, tMeasC.Start1, tTimeSet.hour1, tTimeSet.min1)
				TranTimeSet(tMeasC.Interval2, tMeasC.Start2, tTimeSet.hour2, tTimeSet.min2)
				TranTimeSet(tMeasC.Interval3, tMeasC.Start3, tTimeSet.hour3, tTimeSet.min3)
				TranTimeSet(tMeasC.Interval4, tMeasC.Start4, tTimeSet.hour4, tTimeSet.min4)
				TranTimeSet(tMeasC.Interval5, tMeasC.Start5, tTimeSet.hour5, tTimeSet.min5)
				TranTimeSet(tMeasC.Interval6, tMeasC.Start6, tTimeSet.hour6, tTimeSet.min6)
				
			Case "TM-2431", "TM-2430"
				
				ReDim bIsExists(5)
				
				tTimeSet.hour1 = 0
				tTimeSet.min1 = 0
				tTimeSet.hour2 = 0
				tTimeSet.min2 = 0
				tTimeSet.hour3 = 0
				tTimeSet.min3 = 0
				tTimeSet.hour4 = 0
				tTimeSet.min4 = 0
				tTimeSet.hour5 = 0
				tTimeSet.min5 = 0
				tTimeSet.hour6 = 0
				tTimeSet.min6 = 0
				
				' A slot is used only when it has both an interval other than -1 and a non-empty
				' start. Its hour comes from parsing the "HH:MM" text with CDate.
				If tMeasC.Interval1 <> -1 And tMeasC.Start1 <> "" Then
                    tTimeSet.hour1 = Hour(CDate(tMeasC.Start1))
					tTimeSet.min1 = tMeasC.Interval1
					bIsExists(0) = True
				End If
				
				If tMeasC.Interval2 <> -1 And tMeasC.Start2 <> "" Then
                    tTimeSet.hour2 = Hour(CDate(tMeasC.Start2))
					tTimeSet.min2 = tMeasC.Interval2 
					bIsExists(1) = True
				End If
				
				If tMeasC.Interval3 <> -1 And tMeasC.Start3 <> "" Then
                    tTimeSet.hour3 = Hour(CDate(tMeasC.Start3))
					tTimeSet.min3 = tMeasC.Interval3
                    bIsExists(2) = True
				End If
				
				If tMeasC.Interval4 <> -1 And tMeasC.Start4 <> "" Then
                    tTimeSet.hour4 = Hour(CDate(tMeasC.Start4))
					tTimeSet.min4 = tMeasC.Interval4
					bIsExists(3) = True
				End If
				
				If tMeasC.Interval5 <> -1 And tMeasC.Start5 <> "" Then
                    tTimeSet.hour5 = Hour(CDate(tMeasC.Start5))
					tTimeSet.min5 = tMeasC.Interval5
					bIsExists(4) = True
				End If
				
				If tMeasC.Interval6 <> -1 And tMeasC.Start6 <> "" Then
                    tTimeSet.hour6 = Hour(CDate(tMeasC.Start6))
					tTimeSet.min6 = tMeasC.Interval6
					bIsExists(5) = True
				End If
				
				' In mode 3, only the first unused slot is filled. It gets the hour of Start1 and
				' min 0; for example, with slots 1 to 3 set and Start1 "08:00", slot 4 becomes
				' hour 8, min 0.
				If tMeasC.IntervalMode = 3 Then
					For i = LBound(bIsExists) To UBound(bIsExists)
						If bIsExists(i) = False Then
							Select Case i
								Case 0
                                    tTimeSet.hour1 = CDate(tMeasC.Start1).Hour
									tTimeSet.min1 = 0
								Case 1
                                    tTimeSet.hour2 = CDate(tMeasC.Start1).Hour
									tTimeSet.min2 = 0
								Case 2
                                    tTimeSet.hour3 = CDate(tMeasC.Start1).Hour
									tTimeSet.min3 = 0
								Case 3
                                    tTimeSet.hour4 = CDate(tMeasC.Start1).Hour
									tTimeSet.min4 = 0
								Case 4
                                    tTimeSet.hour5 = CDate(tMeasC.Start1).Hour
									tTimeSet.min5 = 0
								Case 5
                                    tTimeSet.hour6 = CDate(tMeasC.Start1).Hour
									tTimeSet.min6 = 0
					    End Select
                            ' This leaves the loop after the first unused slot, so later empty
                            ' slots stay at 0.
                            Exit For
                    End If
					Next 
				End If
				
		End Select
		
		ConvertTimeSet = True
		
	End Function
	
	''' <summary>
	''' The mode combo can be edited only while the checkbox is ticked.
	''' </summary>
	Private Sub chkUseMode_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkUseMode.CheckedChanged
		cmbMode.Enabled = chkUseMode.Checked
	End Sub
	
	''' <summary>
	''' When editing starts on a combo cell, its editing control is stored in Combo, so the Combo
	''' handlers below receive that control's events.
	''' </summary>
	Private Sub vasTimeSet1_EditModeOn(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles vasTimeSet1.EditModeOn
		Dim Row As Integer
		Dim Col As Integer
		
		Row = vasTimeSet1.ActiveSheet.ActiveRowIndex
		Col = vasTimeSet1.ActiveSheet.ActiveColumnIndex
		If TypeOf vasTimeSet1.ActiveSheet.GetCellType(Row, Col) Is FarPoint.Win.Spread.CellType.ComboBoxCellType Then
            Combo = vasTimeSet1.EditingControl
		End If
		
	End Sub
	
	Private Sub Combo_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.DropDownEventArgs) Handles Combo.DropDown
		' The drop-down is cancelled when the key that triggered it was Enter. The flag is then
		' cleared, so the next open attempt is allowed.
		eventArgs.Cancel = bEnterKey
		bEnterKey = False
	End Sub
	
	Private Sub Combo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Combo.KeyDown
		' This is set on every key press, and only Enter leaves it True.
		bEnterKey = eventArgs.KeyCode = System.Windows.Forms.Keys.Enter
	End Sub
	
	Private Sub vasTimeSet1_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles vasTimeSet1.Advance
		Dim nRow As Integer
		Dim nCol As Integer
		
		nRow = vasTimeSet1.ActiveSheet.ActiveRowIndex
		nCol = vasTimeSet1.ActiveSheet.ActiveColumnIndex
		
        ' At the first or the last cell, the grid's own advance is cancelled and focus moves to
        ' the next or previous form control, depending on AdvanceNext. Both corners are tested
        ' whatever the direction.
        If (nRow = 0 And nCol = 0) Or (nRow = vasTimeSet1.ActiveSheet.RowCount - 1 And nCol = vasTimeSet1.ActiveSheet.ColumnCount - 1) Then
			eventArgs.Cancel = True
			SelectNextControl(vasTimeSet1, eventArgs.AdvanceNext, True, True, True)
		End If
	End Sub
	
	Private Sub vasTimeSet2_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles vasTimeSet2.Advance
		Dim nRow As Integer
		Dim nCol As Integer
		
		nRow = vasTimeSet2.ActiveSheet.ActiveRowIndex
		nCol = vasTimeSet2.ActiveSheet.ActiveColumnIndex
		
        ' Same corner rule as vasTimeSet1_Advance, applied to the second grid.
        If (nRow = 0 And nCol = 0) Or (nRow = vasTimeSet2.ActiveSheet.RowCount - 1 And nCol = vasTimeSet2.ActiveSheet.ColumnCount - 1) Then
			eventArgs.Cancel = True
			SelectNextControl(vasTimeSet2, eventArgs.AdvanceNext, True, True, True)
		End If
	End Sub
	
	Private Sub vasTimeSet1_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles vasTimeSet1.GotFocus
		' The selection block is kept only while the grid has focus, and the LostFocus handler
		' turns it off again.
		vasTimeSet1.RetainSelectionBlock = True
	End Sub
	
	Private Sub vasTimeSet1_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles vasTimeSet1.LostFocus
		vasTimeSet1.RetainSelectionBlock = False
	End Sub
	
	Private Sub vasTimeSet1_ComboCloseUp(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles vasTimeSet1.ComboCloseUp
		
		' Only changes to the hour column affect column 1.
		If eventArgs.Column <> 0 Then Exit Sub
		
		Call UpdateCellAfterChg1(eventArgs.Row)
	End Sub
	
	Private Sub vasTimeSet1_LeaveCell(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.LeaveCellEventArgs) Handles vasTimeSet1.LeaveCell
		
		If eventArgs.Column <> 0 Then Exit Sub
		
		UpdateCellAfterChg1(eventArgs.Row)
	End Sub
	
	Private Sub UpdateCellAfterChg1(ByVal nRow As Integer)
		With vasTimeSet1
            ' A blank hour clears and locks column 1. Otherwise column 1 is unlocked and defaults
            ' to "OFF", so it is blank exactly when the hour is blank.
            If .ActiveSheet.Cells(nRow, 0).Text = "" Then
				.ActiveSheet.SetText(nRow, 1, "")
				.ActiveSheet.Cells(nRow, 1).Locked = True
			Else
				.ActiveSheet.Cells(nRow, 1).Locked = False
				' Under VB string comparison, Nothing equals "", so a never-set cell also gets the
				' default.
				If .ActiveSheet.GetValue(nRow, 1) = "" Then .ActiveSheet.SetText(nRow, 1, "OFF")
			End If
		End With
	End Sub
	
	Private Sub vasTimeSet2_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles vasTimeSet2.GotFocus
		vasTimeSet2.RetainSelectionBlock = True
	End Sub
	
	Private Sub vasTimeSet2_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles vasTimeSet2.LostFocus
		vasTimeSet2.RetainSelectionBlock = False
	End Sub
	
	Private Sub vasTimeSet2_ComboCloseUp(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles vasTimeSet2.ComboCloseUp
		
		If eventArgs.Column <> 0 Then Exit Sub
		
		UpdateCellAfterChg2(eventArgs.Row)
	End Sub
	
	Private Sub vasTimeSet2_LeaveCell(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.LeaveCellEventArgs) Handles vasTimeSet2.LeaveCell
		
		If eventArgs.Column <> 0 Then Exit Sub
		
		UpdateCellAfterChg2(eventArgs.Row)
		
	End Sub
	
	Private Sub UpdateCellAfterChg2(ByVal nRow As Integer)
		
		With vasTimeSet2
            If .ActiveSheet.Cells(nRow, 0).Text = "" Then
				.ActiveSheet.SetText(nRow, 1, "")
				.ActiveSheet.Cells(nRow, 1).Locked = True
			Else
				.ActiveSheet.Cells(nRow, 1).Locked = False
				' The second grid defaults the minutes to "00" instead of "OFF", and SetMeasC
				' formats this value as minutes.
				If .ActiveSheet.GetValue(nRow, 1) = "" Then .ActiveSheet.SetText(nRow, 1, "00")
			End If
		End With
	End Sub
End Class
