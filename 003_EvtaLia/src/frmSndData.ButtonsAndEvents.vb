' Runs a seven-page tabbed wizard that first reads the state of a connected measuring device and
' then writes new measurement settings back to it. The Next and Prev buttons move lnPageNo through
' NextPage and PrevPage. Both step over page 1, and for UB-511USB they also step over page 4.
' Entering page 2 sets bActMode True and connects for a read pass; entering page 6 sets it False
' and connects for a write pass. The mABPM event handlers then branch on bActMode and share state
' through sAutoMach, bErrDiff and mABPM itself.
Option Strict Off
Option Explicit On

Imports ControlDB
Imports CommABPM
Imports FarPoint.Win.Spread
Partial Public Class frmSndData
    Inherits System.Windows.Forms.Form

    Private Sub frmSndData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        picCheck1.Image = Nothing
        picCheck2.Image = Nothing
        picCheck3.Image = Nothing
        picCheck4.Image = Nothing
        picCheck5.Image = Nothing
        picCheck6.Image = Nothing

        ' Every page is removed and re-added in TabPage1 to TabPage7 order because Controls.Add
        ' appends, so tab index n always means TabPage(n+1) for the page numbers used by PrevPage,
        ' NextPage and the model-specific skips.
        With tabCntMain
            .Controls.Remove(TabPage1)
            .Controls.Remove(TabPage2)
            .Controls.Remove(TabPage3)
            .Controls.Remove(TabPage4)
            .Controls.Remove(TabPage5)
            .Controls.Remove(TabPage6)
            .Controls.Remove(TabPage7)

            .Controls.Add(TabPage1)
            .Controls.Add(TabPage2)
            .Controls.Add(TabPage3)
            .Controls.Add(TabPage4)
            .Controls.Add(TabPage5)
            .Controls.Add(TabPage6)
            .Controls.Add(TabPage7)
        End With

        ' The page manager wraps the rebuilt tab control, and lnPageMax is its last index;
        ' NextPage wraps back to page 0 once lnPageNo passes it.
        TabPageManager = New clsTabPageManager(tabCntMain)

        lnPageMax = TabPageManager.Length - 1
        lnPageNo = 0
        lblFirstMsg.Text = rm.GetString("L2181")

        With cmbCuffSize.Items
            .Clear()
            .Add(rm.GetString("L2170"))
            .Add(rm.GetString("L2171"))
            .Add(rm.GetString("L2172"))
            .Add(rm.GetString("L2173"))
            .Add(rm.GetString("L2174"))
        End With

        ' Disables the main form's menu and buttons while this wizard is open; frmSndData_Closed
        ' turns them back on.
        ChgFmMainMenuAndButton(fmMain, False)

        With vasTimeSet1
            With .ActiveSheet.Columns(0)
                .Label = rm.GetString("L2129")
            End With
            With .ActiveSheet.Columns(1)
                .Label = rm.GetString("L2131")
            End With
            .Visible = False
        End With

        ' vasTimeSet2 is placed exactly over vasTimeSet1 and both start hidden; mABPM_JudgesMach
        ' later shows one of them according to the connected model.
        With vasTimeSet2
            With .ActiveSheet.Columns(0)
                .Label = rm.GetString("L2129")
            End With
            With .ActiveSheet.Columns(1)
                .Label = rm.GetString("L2130")
            End With
            .Left = vasTimeSet1.Left
            .Top = vasTimeSet1.Top
            .Visible = False
        End With

        ChgTabPage(0, False, False)

        dtpBirth.Format = DateTimePickerFormat.Custom
        dtpBirth.CustomFormat = ChgDateFormatNo(sLang, sArea)
        dtpBirth.Value = FIXDATE
        cmbFirstPrs.SelectedIndex = 0
        cmbCuffSize.SelectedIndex = 0
        cmbDisp.SelectedIndex = 0
        cmbBuzzer.SelectedIndex = 0
        cmbClear.SelectedIndex = 0
        cmbTime.SelectedIndex = 0

        ' Both mode/ID combo pairs are filled by the same routine, so each pair stays
        ' index-aligned, which the SelectedIndexChanged handlers depend on when they copy indexes
        ' across.
        SetCmbDataMeasMode(cmbMode, cmbID)
        SetCmbDataMeasMode(cmbMeasMode, cmbMeasID)

        ' Every hour and minute slot is set to 255, the same marker TranTimeSet writes for an
        ' interval of -1, giving a cleared time-set template.
        With tTimeSetClr
            .hour1 = 255
            .min1 = 255
            .hour2 = 255
            .min2 = 255
            .hour3 = 255
            .min3 = 255
            .hour4 = 255
            .min4 = 255
            .hour5 = 255
            .min5 = 255
            .hour6 = 255
            .min6 = 255
        End With

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Closing restores the main form's menu and buttons, drops the shared fmSndData reference,
    ''' then calls the main form's QuickCommad.
    ''' </summary>
    Private Sub frmSndData_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ChgFmMainMenuAndButton(fmMain, True)
        fmSndData = Nothing

        fmMain.QuickCommad()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Saving converts the chosen interval mode into tTimeSet; Prev and Next are re-enabled
        ' only when that returns True.
        If Not SetMeasCondition(sAutoMach) Then Exit Sub

        btnPrev.Enabled = True
        btnNext.Enabled = True
    End Sub
    Private Sub btnSaveCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveCancel.Click
        btnNext.Enabled = True
        ' Resets lnPageNo as well as the visible page, so the next Next starts counting from page
        ' 0 again.
        lnPageNo = 0

        ChgTabPage(lnPageNo, False, False)
    End Sub
    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        ' For UB-511USB, page 4 (TabPage5, disabled for that model in mABPM_JudgesMach) is
        ' skipped: this pre-step from 5 to 4 makes PrevPage land on 3.
        If sAutoMach = "UB-511USB" And lnPageNo = 5 Then
            lnPageNo = lnPageNo - 1
        End If
        ' From page 3 the pre-step to 2 makes PrevPage go to 1 and then to 0, so going back never
        ' re-enters the connection page 2.
        If lnPageNo = 3 Then
            lnPageNo = lnPageNo - 1
        End If
        PrevPage(lnPageNo)
    End Sub
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        ' For UB-511USB, 3 becomes 4 here and NextPage moves on to 5, where the time-set checks
        ' run, skipping page 4.
        If sAutoMach = "UB-511USB" And lnPageNo = 3 Then
            lnPageNo = lnPageNo + 1
        End If
        NextPage(lnPageNo)
    End Sub
    ''' <summary>
    ''' PrevPage and NextPage both step over page 1, so it is shown by this call; Next and Prev stay
    ''' disabled until btnNewEntryCancel_Click returns to page 0.
    ''' </summary>
    Private Sub btnNewPatient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnNext.Enabled = False
        btnPrev.Enabled = False
        ChgTabPage(1, False, False)
    End Sub
    Private Sub btnNewEntryCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNewEntryCancel.Click
        btnNext.Enabled = True
        btnPrev.Enabled = True
        ChgTabPage(0, False, False)
    End Sub
    Private Sub btnSndRetry_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSndRetry.Click
        Try
            ' A retry on the read page reloads the waiting picture and status and locks navigation
            ' and the retry button; DoEvents lets them repaint before ConnectMeasMach starts.
            picImage.Image = Image.FromFile(Application.StartupPath + "/jpg/DataSnd.JPG")
            picImage2.Image = picImage.Image
            lblStatus.Text = rm.GetString("L2035")
            btnPrev.Enabled = False
            btnNext.Enabled = False
            btnSndRetry.Enabled = False
            btnSndCancel.Enabled = True
            Application.DoEvents()
            ConnectMeasMach()
        Catch ex As Exception
            WriteLogFile("frmSndData:btnSndRetry_Click:" & ex.Message)
        End Try
    End Sub
    Private Sub btnSndCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSndCancel.Click
        ' Cancelling a read aborts and disposes the device object and clears mABPM, which
        ' mABPM_JudgesMach and ConnectMeasMach test for Nothing afterwards.
        If Not mABPM Is Nothing Then
            mABPM.DoCancel()
            mABPM.Dispose()
            mABPM = Nothing
            lblStatus.Text = rm.GetString("L2009")
        End If

        btnPrev.Enabled = True
        btnSndCancel.Enabled = False
        btnSndRetry.Enabled = True

    End Sub
    Private Sub btnSndRetry2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSndRetry2.Click
        ' The write-page retry clears its status and reconnects; bActMode is still False from page
        ' 6, so the connection events take the write branch.
        lblStatus2.Text = ""
        btnPrev.Enabled = False
        btnNext.Enabled = False
        btnSndRetry2.Enabled = False
        btnSndCancel2.Enabled = True
        Application.DoEvents()
        ConnectMeasMach()
    End Sub
    Private Sub btnSndCancel2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSndCancel2.Click
        ' Unlike btnSndCancel_Click, the write-page cancel only stops the wait loop and keeps the
        ' mABPM object.
        If Not mABPM Is Nothing Then
            mABPM.StopWaitLoop(False)
            lblStatus2.Text = rm.GetString("L2009")
        End If
        btnPrev.Enabled = True
        btnSndCancel2.Enabled = False
        btnSndRetry2.Enabled = True
    End Sub

    Private Sub cmbMode_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMode.SelectedIndexChanged
        ' The mode and ID combos mirror each other by index. Setting cmbID raises its handler,
        ' which writes back the same index and so raises no further change; SetTimeSetFromMaster
        ' then runs for the new selection.
        cmbID.SelectedIndex = cmbMode.SelectedIndex
        SetTimeSetFromMaster()
    End Sub
    ''' <summary>
    ''' Changing cmbID changes cmbMode's index and thereby runs cmbMode_SelectedIndexChanged, so
    ''' SetTimeSetFromMaster runs whichever combo the user moves.
    ''' </summary>
    Private Sub cmbID_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbID.SelectedIndexChanged
        cmbMode.SelectedIndex = cmbID.SelectedIndex
    End Sub
    Private Sub cmbMeasMode_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMeasMode.SelectedIndexChanged
        cmbMeasID.SelectedIndex = cmbMeasMode.SelectedIndex
    End Sub
    Private Sub rdBtnMode1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rdBtnMode1.CheckedChanged
        ' The description of the checked interval mode is shown in magenta and the others in
        ' black.
        lblMeasDetail1.ForeColor = IIf(rdBtnMode1.Checked, Color.Magenta, Color.Black)
    End Sub
    Private Sub rdBtnMode2_CheckedChanged_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rdBtnMode2.CheckedChanged
        lblMeasDetail2.ForeColor = IIf(rdBtnMode2.Checked, Color.Magenta, Color.Black)
    End Sub
    Private Sub rdBtnMode3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rdBtnMode3.CheckedChanged
        lblMeasDetail3.ForeColor = IIf(rdBtnMode3.Checked, Color.Magenta, Color.Black)
        ' grpBoxFree is enabled only while mode 3 is checked, and cmbMode's enabled state is
        ' re-read from chkUseMode each time mode 3 is toggled.
        grpBoxFree.Enabled = rdBtnMode3.Checked
        cmbMode.Enabled = chkUseMode.Checked
    End Sub
    Private Sub txtRecorderID_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRecorderID.KeyPress
        ChkKeyPressInt(eventArgs)
    End Sub
    Private Sub txtRecorderID_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRecorderID.Enter
        TextSelect(txtRecorderID)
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

    ''' <summary>
    ''' Most device events below copy the same text to both the read-page and write-page status
    ''' labels; DoEvents repaints them while the device work continues.
    ''' </summary>
    Private Sub mABPM_InitStatus(ByVal bRet As Boolean, ByVal sErr As String) Handles mABPM.InitStatus
        If bRet Then
            lblStatus.Text = rm.GetString("L2004")
            lblStatus2.Text = lblStatus.Text
        Else
            lblStatus.Text = rm.GetString("L2005")
            lblStatus2.Text = lblStatus.Text
        End If
        Application.DoEvents()
    End Sub
    Private Sub mABPM_ConnectedUSB(ByVal bRet As Boolean, ByVal sConn As String) Handles mABPM.ConnectedUSB
        lblStatus.Text = IIf(bRet = True, rm.GetString("L2007"), rm.GetString("L2176"))
        lblStatus2.Text = lblStatus.Text
        Application.DoEvents()
    End Sub
    Private Sub mABPM_JudgesMach(ByVal bRet As Boolean, ByVal sConnected As String, ByVal TimeSet As clsABPM.tTimeSet, ByVal dtMach As Date, ByVal sErr As String) Handles mABPM.JudgesMach
        Dim dtToday As Date

        Try

            ' The PC time is taken before any UI work, so the later clock comparison with dtMach
            ' is not shifted by the one-second sleep below.
            dtToday = Now
            If bRet Then
                ' In the write pass the connected model must match the one found in the read pass.
                ' On a mismatch, bErrDiff tells mABPM_CloseStatus to keep this message, and the
                ' port is closed without writing.
                If bActMode = False And sAutoMach <> ChgTMName(sConnected) Then
                    bErrDiff = True
                    lblStatus.Text = rm.GetString("L2182")
                    lblStatus2.Text = lblStatus.Text
                    mABPM.ClosePort(sErr)
                    Exit Sub
                End If
                ' sAutoMach takes ChgTMName's result for the reported model, and the Select Case
                ' branches below match against those names.
                sAutoMach = ChgTMName(sConnected)
                lblStatus.Text = rm.GetString("L2179")
                lblStatus2.Text = lblStatus.Text

            Else
                lblStatus.Text = rm.GetString("L2180")
                lblStatus2.Text = lblStatus.Text
            End If
            ' Only the read pass reconfigures the form for the detected model: its picture,
            ' enabled inputs, spread mode and interval radio.
            If bActMode = True Then

                Select Case sAutoMach
                    Case "TM-2431", "TM-2430"
                        picImage.Image = Image.FromFile(Application.StartupPath + "/jpg/SndTM.JPG")
                    Case "UA-767PC"
                        picImage.Image = Image.FromFile(Application.StartupPath + "/jpg/SndUA.JPG")
                    Case "UB-511USB"
                        picImage.Image = Image.FromFile(Application.StartupPath + "/jpg/SndUB.JPG")

                    Case Else
                        picImage.Image = Nothing

                End Select
                picImage2.Image = picImage.Image
                txtMach.Text = sAutoMach
                ' Input controls are enabled per model. UB-511USB also forces cmbMode to index 0
                ' and disables TabPage5, which btnNext_Click and btnPrev_Click step over for that
                ' model.
                Select Case sAutoMach
                    Case "TM-2431", "TM-2430"
                        txtRecorderID.Enabled = True
                        cmbFirstPrs.Enabled = False
                        cmbCuffSize.Enabled = True
                        cmbDisp.Enabled = True
                        cmbBuzzer.Enabled = False
                        TabPage5.Enabled = True
                    Case "UA-767PC"
                        txtRecorderID.Enabled = False
                        cmbFirstPrs.Enabled = False
                        cmbCuffSize.Enabled = False
                        cmbDisp.Enabled = False
                        cmbBuzzer.Enabled = True
                        TabPage5.Enabled = True
                    Case "UB-511USB"
                        txtRecorderID.Enabled = False
                        cmbFirstPrs.Enabled = False
                        cmbCuffSize.Enabled = False
                        cmbDisp.Enabled = False
                        cmbBuzzer.Enabled = False
                        cmbMode.SelectedIndex = 0
                        TabPage5.Enabled = False
                    Case Else
                        txtRecorderID.Enabled = True
                        cmbFirstPrs.Enabled = True
                        cmbCuffSize.Enabled = True
                        cmbDisp.Enabled = True
                        cmbBuzzer.Enabled = True
                        TabPage5.Enabled = True
                End Select

                ChgVasMode2(sAutoMach, TimeSet)
                ' TM models restore the device's own interval mode (1 to 3) and show vasTimeSet1.
                ' UA-767PC and UB-511USB use mode 3 with vasTimeSet2. Any other model leaves the
                ' radios and spreads unchanged.
                Select Case sAutoMach
                    Case "TM-2431", "TM-2430"
                        If TimeSet.nMode = 1 Then
                            rdBtnMode1.Checked = True
                        End If
                        If TimeSet.nMode = 2 Then
                            rdBtnMode2.Checked = True
                        End If
                        If TimeSet.nMode = 3 Then
                            rdBtnMode3.Checked = True
                        End If
                        vasTimeSet1.Visible = True
                        vasTimeSet2.Visible = False
                    Case "UA-767PC", "UB-511USB"
                        rdBtnMode3.Checked = True
                        vasTimeSet1.Visible = False
                        vasTimeSet2.Visible = True
                End Select

            End If
            ' After the repaint and a one-second pause, mABPM is checked again because
            ' btnSndCancel_Click, which can run during DoEvents, sets it to Nothing.
            Application.DoEvents()
            Sleep(1000)
            If mABPM Is Nothing Then
                Exit Sub
            End If
            ' The read pass closes the port and compares the device clock with dtToday: PC 10:00
            ' against a device at 09:44 gives 16 minutes and a warning, while 09:46 gives 14 and
            ' none. The write pass instead reopens the port for sending, which leads to
            ' mABPM_OpenStatus.
            If bActMode = True Then
                mABPM.ClosePort(sErr)
                'モニタとの時間比較
                If Math.Abs(DateDiff(DateInterval.Minute, dtToday, dtMach)) >= 15 Then
                    MsgBox(rm.GetString("M1110"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
                End If
            Else
                mABPM.OpenPort(True, sErr)
            End If
        Catch ex As Exception
            WriteLogFile("frmSndData:mABPM_JudgesMach:" & ex.Message)
        End Try
    End Sub
    Private Sub mABPM_OpenStatus(ByVal bRet As Boolean, ByVal sErr As String, ByVal sKind As String) Handles mABPM.OpenStatus
        ' A successful open in the write pass goes on to SndSettingData. A failed open in the
        ' write pass exits silently, keeping the earlier status, while the read pass shows the
        ' failure text.
        If bRet Then
            If bActMode = True Then
                lblStatus.Text = rm.GetString("L2179")
                lblStatus2.Text = lblStatus.Text
            End If
        Else

            If bActMode = True Then
                lblStatus.Text = rm.GetString("L2180")
                lblStatus2.Text = lblStatus.Text
                Exit Sub
            Else
                Exit Sub
            End If

        End If
        Application.DoEvents()
        If bRet Then
            If bActMode = False Then
                ''相手先データクリア
                SndSettingData(sAutoMach)
            End If
        End If
    End Sub
    Private Sub mABPM_CloseStatus(ByVal bRet As Boolean, ByVal sErr As String) Handles mABPM.CloseStatus
        ' bErrDiff marks a close forced by a model mismatch in mABPM_JudgesMach; it is cleared
        ' here and the status texts are skipped so the mismatch message stays visible.
        If bErrDiff = True Then
            bErrDiff = False
        Else
            If bRet Then
                If bActMode = False Then
                    lblStatus.Text = rm.GetString("L2021")
                    lblStatus2.Text = lblStatus.Text
                End If
            Else
                If bActMode = False Then
                    lblStatus.Text = rm.GetString("L2020")
                    lblStatus2.Text = lblStatus.Text
                End If
            End If
            Application.DoEvents()
        End If
        ' Whatever the result, the wait loop is stopped for the current pass, the retry/cancel
        ' pair of the active page is reset, and navigation is re-enabled.
        mABPM.StopWaitLoop(bActMode)
        If bActMode Then
            btnSndCancel.Enabled = False
            btnSndRetry.Enabled = True
        Else
            btnSndCancel2.Enabled = False
            btnSndRetry2.Enabled = True
        End If
        btnNext.Enabled = True
        btnPrev.Enabled = True
    End Sub

    Private Sub mABPM_UnConnectedUSB(ByVal sConn As String) Handles mABPM.UnConnectedUSB
        lblStatus.Text = rm.GetString("L2178")
        lblStatus2.Text = lblStatus.Text
    End Sub
    Private Sub mABPM_RetryOver() Handles mABPM.RetryOver
        ' Too many retries stop the wait loop, warn the user and restore the read-page retry,
        ' cancel and Prev buttons.
        mABPM.StopWaitLoop(False)
        MsgBox(rm.GetString("M1100"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
        btnSndRetry.Enabled = True
        btnSndCancel.Enabled = False
        btnPrev.Enabled = True
    End Sub

    Private Function ConnectMeasMach() As Boolean
        ' Each connection starts from a new clsABPM. Because the Handles clauses bind to the mABPM
        ' field, assigning the new instance moves event handling to it after the old one is
        ' disposed.
        If Not mABPM Is Nothing Then
            mABPM.Dispose()
            mABPM = Nothing
        End If
        mABPM = New clsABPM
        If mABPM Is Nothing Then
            ConnectMeasMach = False
            Exit Function
        End If

        ' Returns True only when both StartAction and StartWaitLoop succeed; every other path
        ' leaves the default False. The field is checked again before StartWaitLoop in case it was
        ' cleared meanwhile.
        If mABPM.StartAction(_LocalLogPath, True) = True Then
            If mABPM Is Nothing Then
                ConnectMeasMach = False
                Exit Function
            End If
            If mABPM.StartWaitLoop = True Then
                ConnectMeasMach = True
            End If
        End If
    End Function
    Private Function SetMeasCondition(ByVal sMach As String) As Boolean
        Dim Condition2 As tMeasCondition2
        Dim f As Boolean = False


        ' The checked radio sets IntervalMode to 1, 2 or 3, and only mode 3 also passes Condition2
        ' through SetMeasC before ConvertTimeSet builds tTimeSet for the given model.
        If rdBtnMode1.Checked = True Then
            Condition2.IntervalMode = 1
        End If
        If rdBtnMode2.Checked = True Then
            Condition2.IntervalMode = 2
        End If
        If rdBtnMode3.Checked = True Then
            Condition2.IntervalMode = 3
            Call SetMeasC(sMach, Condition2)

        End If

        Call ConvertTimeSet(sMach, Condition2, tTimeSet)

        f = True
        SetMeasCondition = f


    End Function

    Private Function SetPatientConditon(ByVal sID As String) As Boolean
        Dim lCount As Long
        Dim sMsg As String
        Dim tPatient() As ControlDB.clsPatient.tPatient

        SetPatientConditon = False

        ' Any runtime error below jumps to Err_Renamed, which shows the error and leaves the
        ' result False.
        On Error GoTo Err_Renamed
        If Not IsNumeric(sID.Trim) Then Exit Function
        ' The ID must be numeric and is rewritten through Decimal with the invariant culture
        ' before it goes into the WHERE clause, so " 0012 " becomes 12 and only a plain number
        ' reaches the query.
        Dim sIDValue As String = CDec(sID.Trim).ToString(System.Globalization.CultureInfo.InvariantCulture)
        If Not objDB.Patient.GetData("WHERE ID = " & sIDValue, tPatient, lCount, sMsg) Then Exit Function
        ' Zero or several matching rows count as failure, so a record is updated only when exactly
        ' one patient matches.
        If lCount <> 1 Then Exit Function

        ' MeasMode follows the checked interval radio, and the record is written back under the
        ' trimmed original ID text.
        With tPatient(0)
            If rdBtnMode1.Checked = True Then
                .MeasMode = 1
            End If
            If rdBtnMode2.Checked = True Then
                .MeasMode = 2
            End If
            If rdBtnMode3.Checked = True Then
                .MeasMode = 3
            End If

            '更新
            If Not objDB.Patient.UpdateRecord2(tPatient(0), sID.Trim, "", sMsg) Then Exit Function

        End With

        SetPatientConditon = True
        Exit Function

Err_Renamed:
        MsgBox("SetPatientConditon_Err:" & Err.Description, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, rm.GetString("C4"))
    End Function
    ''' <summary>
    ''' Converts one schedule entry to hour and minute. An interval of -1 marks an unused entry and
    ''' yields 255/255, as in tTimeSetClr; otherwise a start such as "08:30" gives 8 and 30, and
    ''' text that is not a date leaves 0 and 0. It returns True on every path.
    ''' </summary>
    Private Function TranTimeSet(ByVal nInterval As Integer, ByVal sStart As String, ByRef hh As Integer, ByRef mm As Integer) As Boolean
        TranTimeSet = False
        hh = 0
        mm = 0
        If nInterval = -1 Then
            hh = 255
            mm = 255
        Else
            If IsDate(sStart) = True Then
                hh = CDate(sStart).Hour
                mm = CDate(sStart).Minute
            End If
        End If
        TranTimeSet = True
    End Function
    Private Sub PrevPage(ByRef lnPageNo As Long)
        ' Steps back one page, jumping over page 1 and stopping at 0; for example, from 2 it goes
        ' to 1 and then to 0.
        lnPageNo = lnPageNo - 1
        If lnPageNo = 1 Then
            lnPageNo = lnPageNo - 1
        End If
        If lnPageNo < 0 Then
            lnPageNo = 0
        End If
        ChgTabPage(lnPageNo, True, False)


    End Sub
    Private Sub NextPage(ByRef lnPageNo As Long)
        Try
            ' Leaving page 0 lands on 1, which unchecks chkUseMode before the step further down
            ' moves on to page 2.
            lnPageNo = lnPageNo + 1
            If lnPageNo = 1 Then  'P2
                chkUseMode.Checked = False
            End If
            ' Both read-page buttons are reset on every advance, so Cancel is available before any
            ' connection starts.
            btnSndCancel.Enabled = True
            btnSndRetry.Enabled = False
            ' Entering page 5 first validates the time-set spreads. On any failure lnPageNo is
            ' moved back and the method returns before ChgTabPage, so the current page stays on
            ' screen.
            If lnPageNo = 5 Then  'P5
                Application.DoEvents()
                If Not CutBlankRow(sAutoMach) Then
                    lnPageNo = lnPageNo - 1
                    Exit Sub
                End If
                If Not ChkTimeSetOnSpread1(sAutoMach) Then
                    lnPageNo = lnPageNo - 1
                    Exit Sub
                End If
                If Not ChkTimeSetOnSpread2(sAutoMach) Then
                    lnPageNo = lnPageNo - 1
                    Exit Sub
                End If
                ' The summary shows the model and the clear and time notes when their combo index
                ' is 1. Except for UB-511USB, it also shows the chosen interval mode with its
                ' description.
                With lstMemo
                    .Items.Clear()
                    .Items.Add("")
                    .Items.Add(rm.GetString("L2067") & sAutoMach)
                    If cmbClear.SelectedIndex = 1 Then
                        .Items.Add("")
                        .Items.Add(rm.GetString("L2191"))
                    End If
                    If cmbTime.SelectedIndex = 1 Then
                        .Items.Add("")
                        .Items.Add(rm.GetString("L2192"))
                    End If
                    If sAutoMach <> "UB-511USB" Then
                        .Items.Add("")
                        If rdBtnMode1.Checked = True Then
                            .Items.Add(rm.GetString("L2175") & ":" & "1" & " " & lblMeasDetail1.Text)
                        End If
                        If rdBtnMode2.Checked = True Then
                            .Items.Add(rm.GetString("L2175") & ":" & "2" & " " & lblMeasDetail2.Text)
                        End If
                        If rdBtnMode3.Checked = True Then
                            .Items.Add(rm.GetString("L2175") & ":" & "3" & " " & lblMeasDetail3.Text)
                        End If
                    End If

                End With
            End If
            If lnPageNo = 1 Then
                lnPageNo = lnPageNo + 1
            End If
            If lnPageNo > lnPageMax Then
                lnPageNo = 0
            End If

            ChgTabPage(lnPageNo, False, False)
            ' Entering page 2 starts the read pass (bActMode True) and entering page 6 the write
            ' pass (bActMode False). Both connect through ConnectMeasMach, and the results arrive
            ' through the mABPM events.
            If lnPageNo = 2 Then  'P2
                bActMode = True
                picImage.Image = Image.FromFile(Application.StartupPath + "/jpg/DataSnd.JPG")
                picImage2.Image = picImage.Image

                lblStatus.Text = rm.GetString("L2035")

                Application.DoEvents()
                ConnectMeasMach()
            End If
            If lnPageNo = 6 Then  'P6
                bActMode = False
                lblStatus2.Text = rm.GetString("L2181")

                Application.DoEvents()
                ConnectMeasMach()
            End If

        Catch ex As Exception
            WriteLogFile("frmSndData:NextPage:" & ex.Message)
        End Try
    End Sub
End Class
