Imports System.Reflection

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

    ''' <summary>Clicks a grid cell (column -1: the row header) as the mouse does.</summary>
    Private Shared Sub ClickCell(ByVal vas As FarPoint.Win.Spread.FpSpread, ByVal nRow As Integer, ByVal nCol As Integer)
        Dim f As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim r As Rectangle = CType(GetType(FarPoint.Win.Spread.FpSpread).GetMethod("CellRect", f).Invoke(vas, {nRow, Math.Max(nCol, 0)}), Rectangle)
        Dim x As Integer = If(nCol < 0, r.Left - 4, r.Left + 4)
        GetType(Control).GetMethod("OnMouseDown", f).Invoke(vas, {New MouseEventArgs(MouseButtons.Left, 1, x, r.Top + 4, 0)})
    End Sub

    ''' <summary>Opens the receive wizard from the main menu and receives from the monitor (page 0 to 1).</summary>
    Private Sub Receive(Optional ByVal nClear As Integer = 0, Optional ByVal nAdjust As Integer = 0)
        EvtaLia.modMain.fmMain.mnuItem23.PerformClick()
        Rcv.cmbDataClear.SelectedIndex = nClear
        Rcv.cmbAdjustTime.SelectedIndex = nAdjust
        Rcv.btnNext.PerformClick()
        WaitFor(Function() Rcv.btnNext.Enabled)
    End Sub

    ''' <summary>From the readings page: registers a new patient on the patient page and goes on to the save page.</summary>
    Private Sub ToNewPatient(ByVal sKarte As String)
        Rcv.btnNext.PerformClick()
        Rcv.btnNewEntryPhase.PerformClick()
        Rcv.txtKarte.Text = sKarte
        Rcv.txtNameLast.Text = "Tanaka"
        Rcv.txtNameFirst.Text = "Ken"
        Answer("OK")
        Rcv.btnNewEntry.PerformClick()
        Assert.Equal(sKarte, Rcv.lblKarte.Text)
        Rcv.btnNext.PerformClick()
        Assert.True(Rcv.btnDataSave.Visible)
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

End Class
