' Keeps the long-trend graph's horizontal scroll range in step with the measurement grid,
' interpolates vital values at a graph edge, redraws the graph on resize, and writes exclusion
' changes back to the database. A button click in grid column 9 saves the row in eRowSav and
' starts tmrRefresh. The tick then reloads that row's main and sub records by ID, stamps the main
' record with user and time, and aligns the sub record's Exclude flag with the cell. Layout stores
' the picture size in nX/nY, and the resize handler uses nX as a sign that layout has run.
Option Explicit On 
Imports FarPoint.Win.Spread
Partial Public Class frmDspLongTrend
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the scroll maximum to the number of window positions between the first and last grid
    ''' dates. For example, in mode 2 with 10 days between rows, 10 - 6 gives 4. Any other combo
    ''' index leaves nValue at 0. A parse failure is caught and reported, and the maximum is then
    ''' left unchanged.
    ''' </summary>
    Private Sub ScrollMaxValue()
        Dim e1 As DateTime              '最大
        Dim e2 As DateTime              '最小
        Dim nValue As Integer           '日付差
        Dim myCultureInfo As Globalization.CultureInfo
        Dim CultureString As String

        ' The area part is appended with a hyphen only when it is non-empty; otherwise the
        ' language name alone is used as the culture.
        CultureString = sLang & IIf(sArea <> "", "-" & sArea, "")
        myCultureInfo = New System.Globalization.CultureInfo(CultureString, True)

        Try
            With vasMeas2.ActiveSheet
                If .RowCount > 0 Then
                    e1 = DateTime.ParseExact(.GetText(0, 0), ChgDateFormatNo(sLang, sArea) & " HH:mm", myCultureInfo, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
                    e2 = DateTime.ParseExact(.GetText(.RowCount - 1, 0), ChgDateFormatNo(sLang, sArea) & " HH:mm", myCultureInfo, System.Globalization.DateTimeStyles.NoCurrentDateDefault)

                    Select Case cmbX1.SelectedIndex
                        Case 0          '時間軸(2時間以上)
                            ' Adding one hour counts the last row's hour inclusively. For example,
                            ' rows from 00:00 on day 1 to 23:00 on day 3 give 72 hours, and 72 \
                            ' 24 gives 3.
                            nValue = CInt(DateDiff(DateInterval.Hour, e1, e2.AddHours(1)) \ 24)
                        Case 1          '時間軸(4時間以上)
                            nValue = CInt(DateDiff(DateInterval.Hour, e1, e2.AddHours(1)) \ 48)
                        Case 2          '日付軸(1週間以上)
                            nValue = CInt(DateDiff(DateInterval.Day, e1, e2) - 6) '１週間に印がどれだけついているか
                        Case 3          '日付軸(１ヶ月)
                            nValue = CInt(DateDiff(DateInterval.Day, e1, e2) - 34) '１ヶ月に印がどれだけついているか
                        Case 4          '月軸(1ヶ月以上)
                            nValue = CInt(DateDiff(DateInterval.Month, e1, e2) - 2)
                        Case 5          '月軸（３ヶ月以上）
                            nValue = CInt(DateDiff(DateInterval.Month, e1, e2) - 5)
                        Case 6          '月軸（１２ヶ月以上）
                            nValue = CInt(DateDiff(DateInterval.Month, e1, e2) - 11)
                    End Select
                    ' Spans shorter than one window would go negative, so they are clamped to 0.
                    If nValue < 0 Then nValue = 0
                    HScrollBar1.Maximum = nValue
                Else
                    HScrollBar1.Maximum = 0
                End If
            End With

        Catch ex As Exception
            MsgBox("frmDspLongTrend:ScrollMaxValue:" & ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OKOnly, rm.GetString("C4"))
        End Try
    End Sub

    ''' <summary>
    ''' Linearly interpolates SYS, MAP, DIA and DP between two points at EdgeDateTime, measured in
    ''' seconds, and writes them into PointY(0) to PointY(3); PR is not interpolated. For example,
    ''' SYS 120 at t and 140 at t+100s, with the edge at t+25s, gives 0.2 * 25 + 120 = 125. Equal
    ''' dates make the division non-finite, and CInt then throws before any entry is written.
    ''' </summary>
    Private Sub CalcLEdgePoint(ByVal tData1 As GraphDrawData, ByVal tData2 As GraphDrawData, ByVal EdgeDateTime As Date, ByRef PointY As Integer())
        'データ補正  ＳＹＳ、ＭＡＰ、ＤＩＡ、ＤＰ
        Try
            Dim i As Integer
            Dim nSpa As Integer         '日付差
            Dim nEdgeSpa As Integer     '日付差
            Dim DaySpan As Single       '１日の幅
            nSpa = CInt(DateDiff(DateInterval.Second, tData1.dtMeasDate, tData2.dtMeasDate))
            nEdgeSpa = CInt(DateDiff(DateInterval.Second, tData1.dtMeasDate, EdgeDateTime))

            DaySpan = (tData2.iSYS - tData1.iSYS) / nSpa
            i = CInt(DaySpan * nEdgeSpa + tData1.iSYS)
            PointY(0) = i

            DaySpan = (tData2.iMAP - tData1.iMAP) / nSpa
            i = CInt(DaySpan * nEdgeSpa + tData1.iMAP)
            PointY(1) = i

            DaySpan = (tData2.iDIA - tData1.iDIA) / nSpa
            i = CInt(DaySpan * nEdgeSpa + tData1.iDIA)
            PointY(2) = i

            DaySpan = (tData2.sDP - tData1.sDP) / nSpa
            i = CInt(DaySpan * nEdgeSpa + tData1.sDP)
            PointY(3) = i
        Catch ex As Exception
            MsgBox("frmDspLongTrend:CalcEdgePoint:" & ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OKOnly, rm.GetString("C4"))
        End Try
    End Sub

    Private Sub picGraph_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles picGraph.Resize
        If nX = 0 Then Exit Sub
        ' Redraws only when the size really changed and neither side is zero, so a minimized
        ' picture is not drawn.
        If (picW <> picGraph.Size.Width Or picH <> picGraph.Size.Height) And _
            picGraph.Size.Width <> 0 And picGraph.Size.Height <> 0 Then
            If Not tDrawData Is Nothing Then
                If tDrawData.Length > 0 Then
                    GraphDraw(HScrollBar1.Value)
                End If
            End If
        End If
        ' The size is stored after the check so the next resize compares against it.
        picW = CInt(picGraph.Size.Width)
        picH = CInt(picGraph.Size.Height)
    End Sub

    Private Sub frmDspLongTrend_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles MyBase.Layout
        nX = CInt(picGraph.Width)
        nY = CInt(picGraph.Height)
    End Sub

    Private Sub tmrRefresh_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrRefresh.Tick
        'データ例外の更新
        tmrRefresh.Enabled = False
        If eRowSav < 0 Then Exit Sub
        ' Moving the active column away and back is done before column 9's value is compared with
        ' the stored Exclude flag below.
        vasMeas2.ActiveSheet.ActiveColumnIndex = 10
        vasMeas2.ActiveSheet.ActiveColumnIndex = 9


        If Not chkException.Checked Then GraphDraw(HScrollBar1.Value)

        Dim sRecCnt As Long
        Dim sRead As String
        Dim sError As String
        Dim sRowText As String
        Dim sSubRowText As String

        Dim tMeasMain() As ControlDB.clsMeasMain.tMeasMain
        Dim tMeasSub() As ControlDB.clsMeasSub.tMeasSub
        With vasMeas2
            ' Column 0 holds the date text and column 11 holds the sub record ID.
            sRowText = .ActiveSheet.GetText(eRowSav, 0)
            sSubRowText = .ActiveSheet.GetText(eRowSav, 11)
        End With

        If sRowText = "" Then Exit Sub

        '****** ControlDB　m_MeasMain ******
        '計測記録テーブル
        '******
        If tGraphData(0).tMeasData(eRowSav).MeasureID = 0 Then Exit Sub
        ' The measure ID comes from tGraphData(0) at the grid row index, so the grid rows must be
        ' in the same order as that array.
        sRead = CStr(tGraphData(0).tMeasData(eRowSav).MeasureID)
        If Not objDB.MeasMain.GetData("WHERE ID = " & sRead, tMeasMain, sRecCnt, sError) Then
            MsgBox(sError, MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Sub
        End If

        'レコード件数チェック
        If sRecCnt <> 1 Then
            MsgBox(rm.GetString("M1031"), MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Sub
        End If

        '****** ControlDB　m_MeasSub ******
        '計測記録サブテーブル
        '******
        Dim lSubID As Long
        ' A sub ID that is not numeric ends the update silently.
        If Not Long.TryParse(sSubRowText, lSubID) Then Exit Sub
        If Not objDB.MeasSub.GetData("WHERE MeasureID = " & sRead & " AND ID = " & lSubID.ToString & " ORDER BY ID", tMeasSub, sRecCnt, sError) Then
            MsgBox(sError, MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Sub
        End If

        'レコード件数チェック
        If sRecCnt <> 1 Then
            MsgBox(rm.GetString("M1031"), MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Sub
        End If

        '**********************************
        '変更内容の更新
        '**********************************
        Dim cnt As Integer

        cnt = 0

        ' Index 0 is the only record, since a count other than 1 was rejected above.
        tMeasMain(cnt).UpdateUserName = LoginName
        tMeasMain(cnt).UpdateDateTime = Now
        If Not objDB.MeasMain.UpdateRecord(tMeasMain(0), sRead, CStr(tMeasMain(0).PatientID), CStr(tMeasMain(0).MeasDateTime), sError) Then
            MsgBox(sError, MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Sub
        End If

        'データ例外の処理 ***********************************************
        cnt = 0
        ' The flag is toggled only when it differs from the cell, so a repeated tick with the same
        ' value writes it unchanged.
        If tMeasSub(cnt).Exclude <> vasMeas2.ActiveSheet.GetValue(eRowSav, 9) Then tMeasSub(cnt).Exclude = Not tMeasSub(cnt).Exclude
        If Not objDB.MeasSub.UpdateRecord(tMeasSub(0), sSubRowText, sRead, sError) Then
            MsgBox(sError, MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Sub
        End If

        ' The patient form, when open, reloads its own measurement list.
        If Not fmDspPatient Is Nothing Then fmDspPatient.RefreshVasMeas(lPatientID.ToString, sDataID)
    End Sub

    Private Sub vasMeas2_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles vasMeas2.ButtonClicked
        ' A click in any other column clears the saved row, so a pending tick exits at once.
        If e.Column <> 9 Then
            eRowSav = -1
        Else
            eRowSav = e.Row
            tmrRefresh.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Holds the sub records behind one graph series.
    ''' </summary>
    Private Structure GraphData
        Public tMeasData() As ControlDB.clsMeasSub.tMeasSub
    End Structure

    ''' <summary>
    ''' One plotted point. CalcLEdgePoint reads the SYS, MAP, DIA and DP fields from it.
    ''' </summary>
    Private Structure GraphDrawData
        Public dtMeasDate As DateTime
        Public iSYS As Integer
        Public iMAP As Integer
        Public iDIA As Integer
        Public iPR As Integer
        Public sDP As Single
        Public bExclude As Boolean
        Public iError As Integer
    End Structure

End Class
