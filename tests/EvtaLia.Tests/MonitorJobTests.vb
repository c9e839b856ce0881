''' <summary>
''' The monitor jobs from the main window (receive recordings with frmRcvData, send settings with frmSndData) with the
''' emulated monitor of the D2XX stand-in, whose memory file ABPM_MONITOR names.
''' </summary>
Public Class MonitorJobTests
    Implements IDisposable

    Private ReadOnly sFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "abpm_" & Guid.NewGuid().ToString("N") & ".txt")

    Public Sub New()
        SingleUserInstall()
        Environment.SetEnvironmentVariable("ABPM_MONITOR", sFile)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("ABPM_MONITOR", Nothing)
        IO.File.Delete(sFile)
    End Sub

    Private Sub Plug(ByVal sModel As String, ByVal nClock As Integer, ParamArray sMore() As String)
        IO.File.WriteAllLines(sFile, {"model=" & sModel, "clock=" & nClock}.Concat(sMore))
    End Sub

    Private Function Memory(ByVal sKey As String) As String()
        Return Array.FindAll(IO.File.ReadAllLines(sFile), Function(s) s.StartsWith(sKey & "=")).
            Select(Function(s) s.Substring(sKey.Length + 1)).ToArray()
    End Function

    Private Shared ReadOnly Property Rcv As EvtaLia.frmRcvData
        Get
            Return EvtaLia.modMain.fmRcvData
        End Get
    End Property

    Private Shared ReadOnly Property Snd As EvtaLia.frmSndData
        Get
            Return EvtaLia.modMain.fmSndData
        End Get
    End Property

    ''' <summary>Opens the receive wizard from the main menu and receives from the monitor (pages 0 and 1).</summary>
    Private Sub Receive(Optional ByVal nClear As Integer = 0, Optional ByVal nAdjust As Integer = 0)
        EvtaLia.modMain.fmMain.mnuItem23.PerformClick()
        Rcv.cmbDataClear.SelectedIndex = nClear
        Rcv.cmbAdjustTime.SelectedIndex = nAdjust
        Rcv.btnNext.PerformClick()
        WaitFor(Function() Rcv.btnNext.Enabled)
    End Sub

    ''' <summary>From the readings page: registers a new patient on the patient page and goes on to the save page
    ''' (a page not shown is out of the tab control). The buttons in a page take the focus as a click gives it.</summary>
    Private Sub ToNewPatient(ByVal sKarte As String, Optional ByVal onTree As Action = Nothing)
        Rcv.btnNext.PerformClick()
        Assert.NotNull(Rcv.TabPage4.Parent)
        If onTree IsNot Nothing Then onTree()
        Rcv.btnNewEntryPhase.Select()
        Rcv.btnNewEntryPhase.PerformClick()
        Rcv.txtKarte.Text = sKarte
        Rcv.txtNameLast.Text = "Tanaka"
        Rcv.txtNameFirst.Text = "Ken"
        Answer("OK")
        Rcv.btnNewEntry.Select()
        Rcv.btnNewEntry.PerformClick()
        Assert.Equal(sKarte, Rcv.lblKarte.Text)
        Rcv.btnNext.PerformClick()
        Assert.NotNull(Rcv.TabPage6.Parent)
    End Sub

    Private Shared Function Recordings(ByVal sKarte As String) As ControlDB.clsMeasSub.tMeasSub()
        Dim tP() As ControlDB.clsPatient.tPatient = Nothing, tM() As ControlDB.clsMeasMain.tMeasMain = Nothing
        Dim tS() As ControlDB.clsMeasSub.tMeasSub = Nothing, n As Long, sErr As String = ""
        Dim db As ControlDB.clsControlDB = EvtaLia.modMain.objDB
        Assert.True(db.Patient.GetData("WHERE KarteNO = '" & sKarte & "'", tP, n, sErr), sErr)
        Assert.True(db.MeasMain.GetData("WHERE PatientID = " & tP(0).ID, tM, n, sErr), sErr)
        If n = 0 Then Return {}
        Assert.Equal(1L, n)
        Assert.True(db.MeasSub.GetData("WHERE MeasureID = " & tM(0).ID & " ORDER BY MeasDateTime", tS, n, sErr), sErr)
        Return tS
    End Function

    ' Job 1: receive from a TM-2431 into a new patient, then erase its memory and set its clock.
    <Fact> Public Sub ReceiveSavesIntoANewPatientThenErasesAndSetsTheMonitorClock()
        Plug("TM-2431", 1200, "alarm=0101021E 070F 0000 0000 0000 0000 0000 00",
             "reading=2024-03-05 14:07 128 82 71 0 0", "reading=2024-03-05 14:37 140 90 75 0 0", "reading=2024-03-05 15:07 0 0 0 3 16")
        Run(Sub()
                Receive(1, 1)
                Rcv.btnNext.PerformClick()
                Assert.Equal("03-05-2024 14:37", Rcv.vasRcvData.ActiveSheet.GetText(1, 0))
                Assert.Equal("---", Rcv.vasRcvData.ActiveSheet.GetText(2, 1))
                ToNewPatient("K1")
                Answer("OK", "Yes", "Yes")
                Rcv.btnDataSave.PerformClick()
                WaitFor(Function() Rcv.btnClose.Enabled)
                Assert.Equal({Msg("M1048"), Msg("M1044"), Msg("M1118"), Msg("M1119")}, Shown)

                Dim tS = Recordings("K1")
                Assert.Equal({#3/5/2024 2:07:00 PM#, #3/5/2024 2:37:00 PM#, #3/5/2024 3:07:00 PM#}, tS.Select(Function(t) t.MeasDateTime))
                Assert.Equal({False, False, True}, tS.Select(Function(t) t.Exclude))
                Assert.Empty(Memory("reading"))
                Assert.InRange(CInt(Memory("clock")(0)), -60, 0)
                Rcv.btnClose.PerformClick()
            End Sub)
    End Sub

    ' Job 2: send settings to a UA-767PC: a stored measurement mode's schedule, the clock, and erase.
    <Fact> Public Sub SendSettingsWritesTheStoredModeScheduleAndSetsTheClock()
        Plug("UA-767PC", -1500, "alarm=00000000 0700 0930 1200 FFFF FFFF FFFF 00", "reading=2024-03-05 07:00 128 82 71 0 0")
        Run(Sub()
                EvtaLia.modMain.fmMain.mnuItem24.PerformClick()
                Snd.btnNext.PerformClick()
                WaitFor(Function() Snd.btnNext.Enabled)
                Assert.Equal({Msg("M1110")}, Shown)
                Assert.Equal("UA-767PC", Snd.txtMach.Text)
                Assert.Equal("09", Snd.vasTimeSet2.ActiveSheet.GetText(1, 0))
                Snd.btnNext.PerformClick()
                Snd.cmbTime.SelectedIndex = 1
                Snd.cmbClear.SelectedIndex = 1
                Snd.btnNext.PerformClick()
                Snd.chkUseMode.Checked = True
                Snd.cmbMode.SelectedIndex = 1
                Assert.Equal("22", Snd.vasTimeSet2.ActiveSheet.GetText(1, 0))
                Snd.btnNext.PerformClick()
                Assert.Contains(Msg("L2191"), Snd.lstMemo.Items.Cast(Of String))
                Assert.Contains(Msg("L2192"), Snd.lstMemo.Items.Cast(Of String))
                Snd.btnSave.PerformClick()
                Snd.btnNext.PerformClick()
                WaitFor(Function() Snd.btnNext.Enabled)

                Assert.Equal({"00000000 0700 1600 FFFF FFFF FFFF FFFF 00"}, Memory("alarm"))
                Assert.InRange(CInt(Memory("clock")(0)), -60, 0)
                Assert.Empty(Memory("reading"))
                Snd.btnClose.PerformClick()
            End Sub)
    End Sub

    ' Sending a TM-2431 free schedule with two blank rows between its hours sends the hours as adjacent slots.
    <Fact> Public Sub SendClosesUpTwoBlankRowsOfATM2431Schedule()
        Plug("TM-2431", 0, "alarm=0101021E 070F 0000 0000 0000 0000 0000 00")
        Run(Sub()
                EvtaLia.modMain.fmMain.mnuItem24.PerformClick()
                Snd.btnNext.PerformClick()
                WaitFor(Function() Snd.btnNext.Enabled)
                Snd.btnNext.PerformClick()
                Snd.btnNext.PerformClick()
                Snd.rdBtnMode3.Checked = True
                With Snd.vasTimeSet1.ActiveSheet
                    .ClearRange(0, 0, .RowCount, .ColumnCount, True)
                    .SetText(0, 0, "07") : .SetText(0, 1, "30")
                    .SetText(3, 0, "12") : .SetText(3, 1, "60")
                End With
                Snd.btnNext.PerformClick()
                Snd.btnSave.PerformClick()
                Snd.btnNext.PerformClick()
                WaitFor(Function() Snd.btnNext.Enabled)
                Assert.Equal("071E 0C3C 0700 0000 0000 0000", Memory("alarm")(0).Substring(9, 29))
                Snd.btnClose.PerformClick()
            End Sub)
    End Sub

    ' Job 3: a recording received from a UB-511USB (saved on the second try) shows in the patient data window.
    <Fact> Public Sub ReceivedRecordingShowsInThePatientWindow()
        Plug("UB-511USB", 0, "reading=2024-03-07 08:00 118 76 66 0 0", "reading=2024-03-07 08:30 121 79 64 0 0")
        Run(Sub()
                Receive()
                Rcv.btnNext.PerformClick()
                ToNewPatient("K3")
                Answer("Cancel")
                Rcv.btnDataSave.PerformClick()
                Assert.Empty(Recordings("K3"))
                Assert.True(Rcv.btnDataSave.Enabled)
                Rcv.btnDataSave.PerformClick()
                Assert.Equal(2, Recordings("K3").Length)
                Assert.Equal({"reading=2024-03-07 08:00 118 76 66 0 0", "reading=2024-03-07 08:30 121 79 64 0 0"},
                             Memory("reading").Select(Function(x) "reading=" & x))
                Dim sID As String = Rcv.lblID.Text
                Rcv.btnClose.PerformClick()

                EvtaLia.modMain.fmMain.mnuItem22.PerformClick()
                Dim fm As EvtaLia.frmDspPatient = EvtaLia.modMain.fmDspPatient
                fm.trvGroup.SelectedNode = Node(fm.trvGroup.Nodes, "Person", sID)
                Assert.Equal("UB-511USB", fm.vasHistory.ActiveSheet.GetText(0, 1))
                ClickCell(fm.vasHistory, 0, 0)
                Assert.Equal(2, fm.vasMeas.ActiveSheet.RowCount)
            End Sub)
    End Sub

    ' The clock rule on receive: 14 minutes off passes, 15 warns (M1110), none when the clock is to be set.
    <Fact> Public Sub ReceiveWarnsWhenTheMonitorClockIs15MinutesOffUnlessItIsToBeSet()
        Plug("UA-767PC", 14 * 60, "reading=2024-03-05 07:00 128 82 71 0 0")
        Run(Sub()
                Receive()
                Assert.Empty(Shown)
                Plug("UA-767PC", -15 * 60, "reading=2024-03-05 07:00 128 82 71 0 0")
                Rcv.btnRcvRetry.PerformClick()
                WaitFor(Function() Rcv.btnNext.Enabled)
                Assert.Equal({Msg("M1110")}, Shown)
                Rcv.btnPrev.PerformClick()
                Rcv.cmbAdjustTime.SelectedIndex = 1
                Plug("UA-767PC", 3600, "reading=2024-03-05 07:00 128 82 71 0 0")
                Rcv.btnNext.PerformClick()
                WaitFor(Function() Rcv.btnNext.Enabled)
                Assert.Equal(1, Shown.Count)
                Rcv.btnClose.PerformClick()
            End Sub)
    End Sub

    ' Saving only the selected readings: none selected stays (M1089); closing unsaved asks (M1078, M1093) until saved;
    ' a cancelled save (M1044) leaves the readings to choose from again.
    <Fact> Public Sub SavesOnlyTheSelectedReadingsAndAsksBeforeClosingUnsaved()
        Plug("TM-2431", 0, "reading=2024-03-05 14:07 128 82 71 0 0", "reading=2024-03-05 14:37 140 90 75 0 0", "reading=2024-03-05 15:07 135 88 70 0 0")
        Run(Sub()
                Receive()
                Rcv.btnNext.PerformClick()
                Rcv.chkAllData.Checked = True
                Rcv.btnNext.PerformClick()
                Assert.Equal({Msg("M1089")}, Shown)
                Assert.NotNull(Rcv.TabPage3.Parent)
                ClickCell(Rcv.vasRcvData, 1, -1)
                ToNewPatient("K2")
                Answer("Cancel")
                Rcv.btnClose.PerformClick()
                Assert.Equal(Msg("M1078") & Msg("M1093"), Shown.Last())
                Assert.Same(Rcv, EvtaLia.modMain.fmRcvData)
                Answer("Cancel")
                Rcv.btnDataSave.PerformClick()
                Answer("OK")
                Rcv.btnDataSave.PerformClick()
                Assert.Equal({#3/5/2024 2:37:00 PM#}, Recordings("K2").Select(Function(t) t.MeasDateTime))
                ' Receive Another: the new readings come with nothing selected.
                Rcv.btnNextRcv.PerformClick()
                Rcv.btnNext.PerformClick()
                WaitFor(Function() Rcv.btnNext.Enabled)
                Rcv.btnNext.PerformClick()
                Rcv.chkAllData.Checked = True
                Rcv.btnNext.PerformClick()
                Assert.Equal(Msg("M1089"), Shown.Last())
                Dim n As Integer = Shown.Count
                Rcv.btnClose.PerformClick()
                Assert.Null(EvtaLia.modMain.fmRcvData)
                Assert.Equal(n, Shown.Count)
            End Sub)
    End Sub

    ' No monitor: the wizard waits for one and can be stopped; one that does not answer ends in M1100; Retry then receives.
    <Fact> Public Sub WithoutAnAnsweringMonitorTheWizardOffersRetry()
        Run(Sub()
                EvtaLia.modMain.fmMain.mnuItem23.PerformClick()
                Rcv.btnNext.PerformClick()
                Wait(2000)
                Assert.Equal(Msg("L2035"), Rcv.lblStatus.Text)
                Assert.False(Rcv.btnNext.Enabled)
                Rcv.btnRcvCancel.PerformClick()
                Assert.Equal(Msg("L2009"), Rcv.lblStatus.Text)
                Plug("UA-767PC", 0, "fault=* silent 50")
                Rcv.btnRcvRetry.PerformClick()
                WaitFor(Function() Shown.Count > 0, 60000)
                Assert.Equal({Msg("M1100")}, Shown)
                Assert.True(Rcv.btnRcvRetry.Enabled)
                Plug("UA-767PC", 0, "reading=2024-03-05 07:00 128 82 71 0 0")
                Rcv.btnRcvRetry.PerformClick()
                WaitFor(Function() Rcv.btnNext.Enabled)
                Assert.Equal("128", Rcv.vasRcvData.ActiveSheet.GetText(0, 1))
                Rcv.btnClose.PerformClick()
            End Sub)
    End Sub

    ''' <summary>Drops a dragged tree node onto another node of the same tree (as PatientTests does).</summary>
    Private Shared Sub DragNode(n As TreeNode, onto As TreeNode)
        Dim p As Point = onto.TreeView.PointToScreen(New Point(onto.Bounds.X + 2, onto.Bounds.Y + 2))
        Dim a As New DragEventArgs(New DataObject(n), 0, p.X, p.Y, DragDropEffects.Move, DragDropEffects.Move)
        GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(n.TreeView, New Object() {a})
    End Sub

    ' The receive window's tree and what follows the save: a folder dropped onto itself or into its own sub-folder stays
    ' where it was; a click on the folder already selected keeps its ID for the new patient; an erase whose port does not
    ' open says so (L2049, L2038) and gives Close and Receive Another back.
    <Fact> Public Sub ReceiveTreeKeepsFoldersAndAFailedEraseGivesTheButtonsBack()
        Plug("UA-767PC", 0, "reading=2024-03-05 07:00 128 82 71 0 0")
        Run(Sub()
                Receive(1, 1)
                Rcv.btnNext.PerformClick()
                ToNewPatient("K4", Sub()
                                       Dim tv As TreeView = Rcv.trvGroup, tF() As ControlDB.clsFolder.tFolder = Nothing
                                       DragNode(Node(tv.Nodes, "Folder", 2), Node(tv.Nodes, "Folder", 2))
                                       DragNode(tv.Nodes(0), Node(tv.Nodes, "Folder", 2))
                                       EvtaLia.modMain.objDB.Folder.GetData("WHERE ID = 2", tF)
                                       Assert.Equal(1L, tF(0).ParentID)
                                       Assert.Same(tv.Nodes(0), Node(tv.Nodes, "Folder", 2).Parent)
                                       tv.SelectedNode = Node(tv.Nodes, "Folder", 2)
                                       ClickNode(tv.SelectedNode)
                                   End Sub)
                Assert.Equal("2", Rcv.lblFolder.Text)
                Plug("UA-767PC", 0, "reading=2024-03-05 07:00 128 82 71 0 0", "fault=05 bcc 2", "fault=05 nak 2")
                Answer("OK", "Yes", "Yes")
                Rcv.btnDataSave.PerformClick()
                WaitFor(Function() Rcv.btnClose.Enabled AndAlso Rcv.btnNextRcv.Enabled)
                Assert.Equal(Msg("L2177"), Rcv.lblStatus.Text)
                Assert.Equal({Msg("L2049"), Msg("L2038")}, Shown.Skip(Shown.Count - 2))
                Assert.Single(Memory("reading"))
                Rcv.btnClose.PerformClick()
            End Sub)
    End Sub

    ' Send refuses a monitor other than the one read (L2182) and leaves its memory as it was.
    <Fact> Public Sub SendRefusesAnotherModelThanTheOneRead()
        Plug("TM-2431", 0, "alarm=0101021E 070F 0000 0000 0000 0000 0000 00")
        Run(Sub()
                EvtaLia.modMain.fmMain.mnuItem24.PerformClick()
                Snd.btnNext.PerformClick()
                WaitFor(Function() Snd.btnNext.Enabled)
                Assert.True(Snd.rdBtnMode2.Checked)
                Snd.btnNext.PerformClick()
                Snd.btnNext.PerformClick()
                Snd.btnNext.PerformClick()
                Snd.btnSave.PerformClick()
                Plug("UB-511USB", 600, "alarm=00000000 0800 FFFF FFFF FFFF FFFF FFFF 00")
                Dim sBefore As String = IO.File.ReadAllText(sFile)
                Snd.btnNext.PerformClick()
                WaitFor(Function() Snd.lblStatus2.Text = Msg("L2182"))
                Wait(1500)
                Assert.Equal(sBefore, IO.File.ReadAllText(sFile))
                Snd.btnClose.PerformClick()
            End Sub)
    End Sub

End Class
