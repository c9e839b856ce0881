' Trend graph, analysis section, print settings / preview and printing, through the forms' own handlers.
Imports System.Reflection
Imports ControlDB

Public Class GraphPrintTests

    ' A recording written as frmRcvData.SaveMeasData writes one: MeasMain row, MeasSub readings, then StartAll (the
    ' first reading's hour) and PeriodAll (hours to the last reading's next full hour). Readings every nStep minutes for nHours from dtStart;
    ' systolic 130 awake, 110 asleep (rise..bed), diastolic 80/70, pulse 70/60.
    Private Shared Function AddRecording(db As clsControlDB, lPatient As Long, sMach As String, sRise As String, sBed As String,
                                         dtStart As Date, nHours As Integer, nStep As Integer) As Long
        Dim sErr As String = ""
        Dim tM(0) As clsMeasMain.tMeasMain, n As Long
        tM(0).PatientID = lPatient : tM(0).MeasDateTime = dtStart : tM(0).MeasMach = sMach
        tM(0).RiseTime = sRise : tM(0).BedTime = sBed : tM(0).DataSelected = False : tM(0).CreateUserName = "administrator"
        Assert.True(db.MeasMain.InsertRecord(tM(0), sErr), sErr)
        db.MeasMain.GetData("WHERE PatientID = " & lPatient & " ORDER BY ID DESC", tM, n, sErr)
        Dim tS(nHours * 60 \ nStep - 1) As clsMeasSub.tMeasSub
        Dim tRise As TimeSpan = TimeSpan.Parse(sRise), tBed As TimeSpan = TimeSpan.Parse(sBed)
        For i As Integer = 0 To UBound(tS)
            Dim dt As Date = dtStart.AddMinutes(i * nStep)
            Dim bAwake As Boolean = dt.TimeOfDay >= tRise AndAlso dt.TimeOfDay < tBed
            tS(i).MeasureID = tM(0).ID : tS(i).MeasDateTime = dt : tS(i).KorO = 2 : tS(i).Comment = "" : tS(i).DataID = ""
            tS(i).ODia = If(bAwake, 80, 70) : tS(i).OPp = If(bAwake, 130, 110) - tS(i).ODia : tS(i).OPul = If(bAwake, 70, 60)
            tS(i).OError = "0"
        Next
        Assert.True(db.MeasSub.PutData(tS, sErr), sErr)
        tM(0).StartAll = dtStart.Date.AddHours(dtStart.Hour) : tM(0).StartPart = tM(0).StartAll
        Dim dtLast As Date = tS(UBound(tS)).MeasDateTime
        tM(0).PeriodAll = CLng(Math.Ceiling((dtLast - tM(0).StartAll).TotalHours)) + If(dtLast.Minute = 0, 1, 0) : tM(0).PeriodPart = 1
        Assert.True(db.MeasMain.UpdateRecord2(tM(0), CStr(tM(0).ID), "", "", sErr), sErr)
        Return tM(0).ID
    End Function

    ' Single-user install with one patient and three recordings: two 24-h ambulatory ones with different wake/sleep
    ' times and one home-device one over three days.
    Friend Shared Function Install() As Long()
        SingleUserInstall()
        Dim db As New clsControlDB(IO.Path.GetTempPath())
        Dim sErr As String = ""
        db.SetMDBFile(DataDir & "/database/DrPro3Access2003.mdb")
        db.OpenDB(EvtaLia.modMain.gsPassword, sErr)
        Dim tP As New clsPatient.tPatient With {.KarteNO = "K1", .FolderID = 1, .LastName = "Test", .FirstName = "Taro", .Birthday = #1/1/1960#,
            .Address = "", .Phone = "", .Email = "", .Height = "", .Weight = "", .Ssn = "", .Medicare = "", .Insurance = "", .Doctor = "",
            .Medications = "", .Comments1 = "", .Comments2 = ""}
        Assert.True(db.Patient.InsertRecord(tP, sErr), sErr)
        Dim tR() As clsPatient.tPatient, n As Long
        db.Patient.GetData("WHERE KarteNO = 'K1'", tR, n, sErr)
        Dim ids() As Long = {tR(0).ID,
            AddRecording(db, tR(0).ID, "TM-2430", "07:00", "23:00", #2026-12-01 10:00:00#, 24, 30),
            AddRecording(db, tR(0).ID, "TM-2430", "06:00", "22:00", #2026-12-05 10:00:00#, 24, 30),
            AddRecording(db, tR(0).ID, "UA-767PC", "07:00", "23:00", #2026-12-08 06:00:00#, 72, 360)}
        db.CloseDB()
        Return ids
    End Function

    ' Opens the patient window and selects the patient, as a click in its tree does.
    Friend Shared Function OpenPatient(lPatient As Long) As EvtaLia.frmDspPatient
        EvtaLia.modMain.fmMain.mnuItem22.PerformClick()
        WaitFor(Function() EvtaLia.modMain.fmDspPatient IsNot Nothing AndAlso EvtaLia.modMain.fmDspPatient.Visible)
        Dim f As EvtaLia.frmDspPatient = EvtaLia.modMain.fmDspPatient
        f.trvGroup.SelectedNode = Node(f.trvGroup.Nodes, "Person", lPatient)
        Wait(300)
        Return f
    End Function

    ' Types a text into a grid cell and leaves it with Enter, as a user edits a cell.
    Friend Shared Sub TypeCell(grid As FarPoint.Win.Spread.FpSpread, r As Integer, c As Integer, text As String)
        ClickCell(grid, r, c)
        Dim t As Type = GetType(FarPoint.Win.Spread.FpSpread), fl As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        t.GetMethod("BeginEdit", fl).Invoke(grid, {text})
        t.GetMethod("EndEdit", fl).Invoke(grid, {True})
        Wait(100)
    End Sub

    ' Runs act once cond holds, from the message loop (for modal dialogs that block the caller).
    Friend Shared Sub Later(cond As Func(Of Boolean), act As Action)
        Dim tm As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                If Not cond() Then Exit Sub
                                tm.Stop()
                                act()
                            End Sub
        tm.Start()
    End Sub

    Friend Shared Function Patient(lID As Long) As clsPatient.tPatient
        Dim t() As clsPatient.tPatient, n As Long
        EvtaLia.modMain.objDB.Patient.GetData("WHERE ID = " & lID, t, n)
        Return t(0)
    End Function

    Friend Shared Function Readings(lMeasureID As Long) As clsMeasSub.tMeasSub()
        Dim t() As clsMeasSub.tMeasSub, n As Long
        EvtaLia.modMain.objDB.MeasSub.GetData("WHERE MeasureID = " & lMeasureID & " ORDER BY MeasDateTime", t, n)
        Return t
    End Function

    Friend Shared Function Open(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    ' Presses OK in the print dialog once it shows, as a user does; the printout lands as a PDF in ~/PDF.
    Friend Shared Sub AnswerPrintDialog()
        Later(Function() Open(Of Form)() IsNot Nothing AndAlso Open(Of Form)().GetType().FullName.EndsWith("CommonDialog+DialogForm"),
              Sub() Open(Of Form)().AcceptButton.PerformClick())
    End Sub

    ' The text of the PDF files the printer wrote after t.
    Friend Shared Function PrintedSince(t As Date) As String
        Dim s As String = "", sDir As String = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "/PDF"
        If Not IO.Directory.Exists(sDir) Then Return s
        For Each f As String In IO.Directory.GetFiles(sDir, "*.pdf")
            If IO.File.GetLastWriteTime(f) < t Then Continue For
            Dim p As Process = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & f & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            s &= p.StandardOutput.ReadToEnd()
            p.WaitForExit()
        Next
        Return s
    End Function

    ' Waits until the printer has written a PDF holding sText.
    Friend Shared Sub WaitPrinted(t As Date, sText As String)
        WaitFor(Function() PrintedSince(t).Contains(sText), 30000)
    End Sub

    <Fact> Public Sub TrendGraphAsksWakeSleepThenSavesAxesExclusionsAndGridEdits()
        Dim ids() As Long = Install()
        Run(Sub()
                Dim f As EvtaLia.frmDspPatient = OpenPatient(ids(0))
                ClickCell(f.vasHistory, 1, 4)
                ClickCell(f.vasHistory, 2, 4)
                Dim bAsked As Boolean = False
                Later(Function() Open(Of EvtaLia.frmSetRiseSleep)() IsNot Nothing,
                      Sub()
                          bAsked = True
                          Open(Of EvtaLia.frmSetRiseSleep)().rdbSel2.Checked = True
                          Open(Of EvtaLia.frmSetRiseSleep)().btnOK.PerformClick()
                      End Sub)
                Press(f.tlbGraph.Buttons(4))
                Dim g As EvtaLia.frmDspGraph = Open(Of EvtaLia.frmDspGraph)()
                Assert.True(bAsked)
                Assert.Equal(96, g.vasMeas2.ActiveSheet.RowCount)
                Assert.Equal("130", g.vasMeas2.ActiveSheet.GetText(0, 1))
                ' axis range and the exclusion toggle are saved to the patient; Standard puts back GraphStdVal's
                g.cmbY1H.SelectedIndex = 0
                Assert.Equal(1, Patient(ids(0)).BpHi)
                g.chkException.Checked = Not g.chkException.Checked
                Assert.Equal(Not g.chkException.Checked, Patient(ids(0)).Exclude)
                g.btnReset.PerformClick()
                Assert.Equal(2, Patient(ids(0)).BpHi)
                ' hit bar: Next twice moves to the third reading, Prev back to the second
                Press(g.tlbMain.Buttons(12))
                Press(g.tlbMain.Buttons(12))
                Press(g.tlbMain.Buttons(11))
                Assert.Equal(1, g.vasMeas2.ActiveSheet.ActiveRowIndex)
                ' comment and exclude edits in the grid are saved to the reading
                TypeCell(g.vasMeas2, 1, 10, "cuff loose")
                ClickCell(g.vasMeas2, 2, 9)
                WaitFor(Function() Readings(ids(1))(2).Exclude)
                Assert.Equal("cuff loose", Readings(ids(1))(1).Comment)
                Assert.Empty(Shown)
            End Sub)
    End Sub

    <Fact> Public Sub LongTrendForHomeMonitorSavesAxesAndExclusionAndPrints()
        Dim ids() As Long = Install()
        Run(Sub()
                Dim f As EvtaLia.frmDspPatient = OpenPatient(ids(0))
                ClickCell(f.vasHistory, 0, 4)
                Press(f.tlbGraph.Buttons(4))
                Dim g As EvtaLia.frmDspLongTrend = Open(Of EvtaLia.frmDspLongTrend)()
                Assert.Null(Open(Of EvtaLia.frmDspGraph)())
                Assert.Equal(12, g.vasMeas2.ActiveSheet.RowCount)
                g.cmbY1H.SelectedIndex = 0
                Assert.Equal(1, Patient(ids(0)).BpHi)
                ClickCell(g.vasMeas2, 1, 9)
                WaitFor(Function() Readings(ids(3))(1).Exclude)
                Dim t As Date = Now
                AnswerPrintDialog()
                Press(g.tlbMain.Buttons(1))
                WaitPrinted(t, "Taro Test")
                ' the section window from here redraws the long trend on save
                Press(g.tlbMain.Buttons(4))
                EvtaLia.modMain.fmChgSelSection.rdBtnArea2.Checked = True
                EvtaLia.modMain.fmChgSelSection.btnSave.PerformClick()
                Assert.Equal(1, Recording(ids(3)).AnalyzeMode)
                Assert.Equal({Msg("M1047")}, Shown)
            End Sub)
    End Sub

    <Fact> Public Sub GraphPrintsThroughThePrintDialog()
        Dim ids() As Long = Install()
        Run(Sub()
                Dim f As EvtaLia.frmDspPatient = OpenPatient(ids(0))
                ClickCell(f.vasHistory, 2, 4)
                Press(f.tlbGraph.Buttons(4))
                Dim t As Date = Now
                AnswerPrintDialog()
                Press(Open(Of EvtaLia.frmDspGraph)().tlbMain.Buttons(1))
                WaitPrinted(t, "12-01-2026 10:00 -> 12-02-2026 10:00")
                Assert.Empty(Shown)
            End Sub)
    End Sub

    <Fact> Public Sub SectionChangeIsSavedAndRedrawsTheGraph()
        Dim ids() As Long = Install()
        Run(Sub()
                Dim f As EvtaLia.frmDspPatient = OpenPatient(ids(0))
                ClickCell(f.vasHistory, 2, 4)
                Press(f.tlbGraph.Buttons(4))
                Dim g As EvtaLia.frmDspGraph = Open(Of EvtaLia.frmDspGraph)()
                Press(g.tlbMain.Buttons(4))
                Dim c As EvtaLia.frmChgSelSection = EvtaLia.modMain.fmChgSelSection
                c.rdBtnArea2.Checked = True
                c.hslBar1A.Value = 3
                c.hslBar2A.Value = 12
                c.hslBar1P.Value = 5
                c.hslBar2P.Value = 4
                Answer("Cancel")
                c.btnSave.PerformClick()
                Assert.Equal(0, Recording(ids(1)).AnalyzeMode)
                Answer("OK")
                c.btnSave.PerformClick()
                Assert.Equal(Msg("M1047"), Shown.Last())
                Dim m As clsMeasMain.tMeasMain = Recording(ids(1))
                Assert.Equal({1L, 12L, 4L}, {m.AnalyzeMode, m.PeriodAll, m.PeriodPart})
                Assert.Equal({#2026-12-01 12:00:00#, #2026-12-01 14:00:00#}, {m.StartAll, m.StartPart})
                Assert.EndsWith(Msg("L2081") & ":" & Msg("L2080"), g.Text)
                Assert.Equal(g.Text.IndexOf(Msg("L2081")), g.Text.LastIndexOf(Msg("L2081")))
                ' from the patient window the saved section comes back
                c.btnClose.PerformClick()
                Press(f.tlbGraph.Buttons(1))
                Assert.Equal({3, 12}, {EvtaLia.modMain.fmChgSelSection.hslBar1A.Value, EvtaLia.modMain.fmChgSelSection.hslBar2A.Value})
            End Sub)
    End Sub

    <Fact> Public Sub PrintSettingsCheckRangesThenPreviewAndPrintReports()
        Dim ids() As Long = Install()
        Run(Sub()
                Dim f As EvtaLia.frmDspPatient = OpenPatient(ids(0))
                ClickCell(f.vasHistory, 2, 4)
                Press(f.tlbGraph.Buttons(16))
                Dim p As EvtaLia.frmSetPrint = EvtaLia.modMain.fmSetPrint
                p.cmbLo3.SelectedIndex = 2
                p.cmbHi3.SelectedIndex = 0
                p.btnPrint.PerformClick()
                Assert.Equal({Msg("M1057")}, Shown)
                Assert.Null(EvtaLia.modMain.fmPreview)
                p.cmbLo3.SelectedIndex = 0
                p.cmbHi3.SelectedIndex = 2
                p.chkOpt0.Checked = False
                p.btnPrint.PerformClick()
                Assert.Equal({2, False}, {StdVal().PrDPHi, StdVal().PrnMini})
                Assert.Equal("1 / 7", EvtaLia.modMain.fmPreview.lblPage.Text)
                EvtaLia.modMain.fmPreview.btnNext.PerformClick()
                Assert.Equal("2 / 7", EvtaLia.modMain.fmPreview.lblPage.Text)
                EvtaLia.modMain.fmPreview.btnClose.PerformClick()
                Press(f.tlbGraph.Buttons(16))
                EvtaLia.modMain.fmSetPrint.chkOpt0.Checked = True
                EvtaLia.modMain.fmSetPrint.btnPrint.PerformClick()
                Assert.Equal("1 / 2", EvtaLia.modMain.fmPreview.lblPage.Text)
                EvtaLia.modMain.fmPreview.btnClose.PerformClick()
                ' whole period cut to 12 h (10:00-22:00): 10:30 excluded, the 22:00 reading (read, outside) at 200, SYS limit 120
                Dim m As clsMeasMain.tMeasMain = Recording(ids(1)), tS() As clsMeasSub.tMeasSub = Readings(ids(1)), sv = StdVal()
                m.PeriodAll = 12 : EvtaLia.modMain.objDB.MeasMain.UpdateRecord2(m, CStr(m.ID))
                tS(1).Exclude = True : tS(24).OPp = 200 - tS(24).ODia
                For Each i As Integer In {1, 24} : EvtaLia.modMain.objDB.MeasSub.UpdateRecord(tS(i), CStr(tS(i).ID), CStr(ids(1))) : Next
                sv.HpAIS = 120 : EvtaLia.modMain.objDB.GraphStdVal.UpdateRecord(sv)
                ' print: the mini report (saved choice), then the full report
                Dim t As Date = Now
                Press(f.tlbGraph.Buttons(17))
                AnswerPrintDialog()
                EvtaLia.modMain.fmSetPrint.btnPrint.PerformClick()
                WaitPrinted(t, "Awake period")
                t = Now
                Press(f.tlbGraph.Buttons(17))
                EvtaLia.modMain.fmSetPrint.chkOpt0.Checked = False
                AnswerPrintDialog()
                EvtaLia.modMain.fmSetPrint.btnPrint.PerformClick()
                WaitPrinted(t, "ABP Hourly Averages")
                ' page 1 counts the window's 23 valid readings: MIN MEAN MAX SD SE, and 23 of 23 above the limit
                Dim sPrinted As String = PrintedSince(t)
                Assert.Matches("SYSTOLIC +\(mmHg\) +130 +130 +130 +0\.00 +0\.00", sPrinted)
                Assert.Matches("Readings > SYS Limit\(s\): +100\.0 %", sPrinted)
                Assert.Single(Shown)
            End Sub)
    End Sub

    ' The sums the printouts and the averages graph rest on, over recording 1 (12-01 10:00, 24 h, readings every
    ' 30 min, 130/80 awake 07:00-23:00, 110/70 asleep) with the 10:00 and 00:00 readings excluded and a 4-h partial
    ' section from 12:00: counts, means and the awake/asleep split (rise before bed, and a span across midnight).
    <Fact> Public Sub ReportStatisticsSplitDayAndNightAndLeaveOutExcludedReadings()
        Dim ids() As Long = Install()
        Run(Sub()
                Dim db As clsControlDB = EvtaLia.modMain.objDB
                Dim tS() As clsMeasSub.tMeasSub = Readings(ids(1))
                For Each i As Integer In {0, 28}
                    tS(i).Exclude = True
                    db.MeasSub.UpdateRecord(tS(i), CStr(tS(i).ID), CStr(ids(1)))
                Next
                Dim m As clsMeasMain.tMeasMain = Recording(ids(1))
                m.AnalyzeMode = 1 : m.StartPart = #2026-12-01 12:00:00# : m.PeriodPart = 4
                db.MeasMain.UpdateRecord2(m, CStr(m.ID))
                ' {effective, excluded, mean SYS} for whole, partial, awake, asleep
                Dim stats = Function(sRise As String, sBed As String)
                                Dim pr As New EvtaLia.clsPrintOut, n As Integer
                                Assert.NotNull(pr.MiniReport_PreView(n, CStr(ids(0)), sRise, sBed, {CStr(ids(1))}, "1", "2", "1", "2", "2",
                                    "12-01-2026 10:00:00", "12-01-2026 12:00:00", 4, 24))
                                Dim fl As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance
                                Dim r As New List(Of Double)
                                For Each c As Object In CType(GetType(EvtaLia.clsPrintOut).GetField("tCalcData", fl).GetValue(pr), Array)
                                    Dim part As Object = CType(c.GetType().GetField("tCalcPart", fl).GetValue(c), Array).GetValue(0)
                                    r.AddRange({CDbl(c.GetType().GetField("nQtyEffective", fl).GetValue(c)), CDbl(c.GetType().GetField("nQtyInvalid", fl).GetValue(c)),
                                                Math.Round(CDbl(part.GetType().GetField("fAve", fl).GetValue(part)), 2)})
                                Next
                                Return r.ToArray()
                            End Function
                Assert.Equal({46, 2, 123.48, 8, 0, 130, 31, 1, 130, 15, 1, 110}, stats("07:00", "23:00"))
                ' rise 20:00, bed 08:00: 08:00-19:59 is asleep
                Assert.Equal({46, 2, 123.48, 8, 0, 130, 23, 1, 116.96, 23, 1, 130}, stats("20:00", "08:00"))
                ' hourly averages: the excluded reading counts only when excluded readings are shown
                Dim ave() As EvtaLia.clsGraphManager.GraphDrawAveData
                EvtaLia.modMain.CalcAverages(Readings(ids(1)), m.StartAll, ave, StdVal(), False, 24)
                Assert.Equal({24, 10, 1, 130, 0, 1, 110, 1, 2, 110}, {ave.Length, ave(0).iTime, ave(0).iNum, ave(0).iSYS, ave(14).iTime, ave(14).iNum, ave(14).iSYS, ave(15).iTime, ave(15).iNum, ave(15).iSYS})
                EvtaLia.modMain.CalcAverages(Readings(ids(1)), m.StartAll, ave, StdVal(), True, 24)
                Assert.Equal({2, 2}, {ave(0).iNum, ave(14).iNum})
                Assert.Empty(Shown)
            End Sub)
    End Sub

    ' Resting the mouse on the 20:00 reading's SYS point (130) of the trend graph, on the standard 50-200 axis, shows
    ' its value (the lookup adds the axis minimum to the height).
    <Fact> Public Sub TrendGraphShowsTheValueUnderTheMouse()
        Dim ids() As Long = Install()
        Run(Sub()
                Dim f As EvtaLia.frmDspPatient = OpenPatient(ids(0))
                ClickCell(f.vasHistory, 2, 4)
                Press(f.tlbGraph.Buttons(4))
                Dim g As EvtaLia.frmDspGraph = Open(Of EvtaLia.frmDspGraph)()
                Dim w As Integer = g.picGraph.Width - 80, h As Integer = g.picGraph.Height - 80
                For x As Integer = 40 + 596 * w \ 1440 To 41 + 600 * w \ 1440
                    Cursor.Position = g.picGraph.PointToScreen(New Point(x, 40 + h - 80 * h \ 150))
                    GetType(Control).GetMethod("OnMouseMove", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g.picGraph, {New MouseEventArgs(MouseButtons.None, 0, 0, 0, 0)})
                    Wait(700)
                    If g.lblGraphVal.Visible Then Exit For
                Next
                Assert.Equal("SYS:130", g.lblGraphVal.Text)
            End Sub)
    End Sub

    Friend Shared Function StdVal() As clsGraphStdVal.tGraphStdVal
        Dim t As clsGraphStdVal.tGraphStdVal, n As Long
        EvtaLia.modMain.objDB.GraphStdVal.GetData(t, n)
        Return t
    End Function

    ' Circadian graph on a box whose inset width (half width less margins and 30 px) equals its inset height, 200 px:
    ' the polar panel's axis and the amplitude ellipses keep their 100-px radius around (420, 140).
    <Fact> Public Sub CircadianPolarPanelKeepsItsSizeWhenInsetIsSquare()
        SingleUserInstall()
        Run(Sub()
                Dim gm As New EvtaLia.clsGraphManager, pic As New PictureBox With {.Width = 560, .Height = 400}
                Dim d(47) As EvtaLia.clsGraphManager.GraphDrawData
                For i As Integer = 0 To 47
                    d(i).dtMeasDate = #2026-12-01 10:00:00#.AddMinutes(30 * i)
                    d(i).iSYS = If(d(i).dtMeasDate.Hour >= 7 AndAlso d(i).dtMeasDate.Hour < 23, 130, 110) + i Mod 3 : d(i).iDIA = 75 : d(i).iPR = 65
                Next
                gm.GraphInfo = New EvtaLia.clsGraphManager.GraphDrawInfo With {.DrawMode = EvtaLia.clsGraphManager.GraphDrawMode.CircadianRhythm, .X1_Low = 10, .X1_Max = 24, .Y1_Low = 50, .Y1_Max = 200}
                gm.GraphDraw_Init(pic)
                gm.GraphDraw_Data(pic, d, 0, "12-01-2026 10:00:00", "", 24)
                Dim bmp As Bitmap = CType(pic.Image, Bitmap)
                Assert.True(bmp.GetPixel(420, 200).R < 100)
                Dim nRed As Integer = 0
                For x As Integer = 330 To 559 : For y As Integer = 45 To 239
                        Dim c As Color = bmp.GetPixel(x, y)
                        If c.R > 200 AndAlso c.G < 100 Then nRed += 1
                    Next : Next
                Assert.True(nRed > 0)
                Assert.Empty(Shown)
            End Sub)
    End Sub

    ' HBI area (mmHg.h) under the limits across a wake/bed time at 01:00 between readings at 00:00 and 02:00, with the
    ' limits 135 awake and 120 asleep: a crossing into or out of the limit is a triangle, a part wholly under it a trapezoid.
    <Fact> Public Sub HbiAreaUnderLimitsAcrossWakeOrBedTime()
        Dim m As MethodInfo = GetType(EvtaLia.clsGraphManager).GetMethod("CalcAreaSize2", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim area = Function(bRiseB As Boolean, dBefore As Single, dAfter As Single)
                       Return Math.Round(CSng(m.Invoke(New EvtaLia.clsGraphManager, {False, #2026-12-01 01:00:00#, bRiseB, Not bRiseB, 135.0F, 120.0F,
                                                       dBefore, dAfter, #2026-12-01 00:00:00#, #2026-12-01 02:00:00#})), 2)
                   End Function
        ' bed: 130 -> 122 is under 135 until 01:00 (126), then above 120
        Assert.Equal(7.0, area(True, 130, 122))
        ' rise: 110 -> 134 crosses 120 at 00:50 (triangle), then stays under 135 (122 -> 134)
        Assert.Equal(11.17, area(False, 110, 134))
        ' rise: 130 -> 100 falls under 120 at 00:40 (triangle to 115), then stays under 135
        Assert.Equal(28.33, area(False, 130, 100))
    End Sub

End Class
