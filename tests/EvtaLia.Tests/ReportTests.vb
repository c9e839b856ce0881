' The insurance report and the analysis section window, through the forms' own handlers.
Imports System.Drawing.Printing
Imports System.Reflection
Imports ControlDB

Public Class ReportTests

    ' Recording 1 (12-01 10:00, 24 h, readings every 30 min, 130/80 awake 07:00-23:00, 110/70 asleep), first hour
    ' left out, fixed bands (day 08:00-21:00, night 00:00-05:00): 24 day readings at 130 and 10 night ones at 110
    ' give SBP min 110, mean 124, max 130, SD 9.25, CV 7.45; the 12 readings outside both bands take no part.
    <Fact> Public Sub InsuranceReportLeavesReadingsOutsideTheFixedBandsOutOfTheStatistics()
        Dim ids() As Long = GraphPrintTests.Install()
        Run(Sub()
                Dim f As EvtaLia.frmDspPatient = GraphPrintTests.OpenPatient(ids(0))
                ClickCell(f.vasHistory, 2, 4)
                EvtaLia.modMain.fmMain.mnuItem25.PerformClick()
                EvtaLia.modMain.fmAppInsurance.rdBtnDiv2.Checked = True
                Dim t As Date = Now
                GraphPrintTests.AnswerPrintDialog()
                EvtaLia.modMain.fmAppInsurance.btnReport.PerformClick()
                GraphPrintTests.WaitPrinted(t, "SBP[mmHg]")
                Assert.Matches("SBP\[mmHg\] +110 +124 +130 +9\.25 +7\.45", GraphPrintTests.PrintedSince(t))
                Assert.Equal({Msg("M1107"), Msg("M1108")}, Shown)
            End Sub)
    End Sub

    ' A recording whose MeasMain row has no readings: the section window opens with empty dates, and Save does nothing.
    <Fact> Public Sub SectionWindowOfARecordingWithoutReadingsSavesNothing()
        Dim ids() As Long = GraphPrintTests.Install()
        Run(Sub()
                Dim tM As New clsMeasMain.tMeasMain With {.PatientID = ids(0), .MeasDateTime = #2026-12-12 10:00:00#, .MeasMach = "TM-2430",
                    .RiseTime = "07:00", .BedTime = "23:00", .CreateUserName = "administrator"}
                Assert.True(EvtaLia.modMain.objDB.MeasMain.InsertRecord(tM))
                Dim f As EvtaLia.frmDspPatient = GraphPrintTests.OpenPatient(ids(0))
                ClickCell(f.vasHistory, 0, 4)
                Press(f.tlbGraph.Buttons(1))
                EvtaLia.modMain.fmChgSelSection.btnSave.PerformClick()
                Assert.Empty(Shown)
            End Sub)
    End Sub

    ' A private field of the print component, or of a structure it holds.
    Private Shared Function Field(o As Object, sName As String) As Object
        Return o.GetType().GetField(sName, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function

    ' Recording 1 (12-01 10:00, 24 h, readings every 30 min, SYS 130 from 07:00 to 23:00, 110 otherwise) with rise
    ' 20:00 and bed 08:00, limits 135 awake and 120 asleep: only the 24 readings of 08:00-19:59 are over, 50 %.
    <Fact> Public Sub MiniReportTestsAnAwakeSpanAcrossMidnightAgainstTheAwakeLimit()
        Dim ids() As Long = GraphPrintTests.Install()
        Run(Sub()
                Dim sv As clsGraphStdVal.tGraphStdVal = GraphPrintTests.StdVal()
                sv.HpAIS = 135 : sv.HpSIS = 120 : EvtaLia.modMain.objDB.GraphStdVal.UpdateRecord(sv)
                Dim pr As New EvtaLia.clsPrintOut, n As Integer
                Assert.NotNull(pr.MiniReport_PreView(n, CStr(ids(0)), "20:00", "08:00", {CStr(ids(1))}, "1", "2", "1", "2", "2",
                    "12-01-2026 10:00:00", "12-01-2026 10:00:00", 4, 24))
                Assert.Equal(50.0F, CSng(Field(CType(Field(pr, "tCalcData"), Array).GetValue(0), "fMaxPrsRate")))
            End Sub)
    End Sub

    ' A second preview on the same print component (recording 1, 48 readings, SYS 130 awake 07:00-23:00, 110 asleep,
    ' limit 120 awake and asleep) holds the 48 readings once: 48 valid, 32 (66.7 %) over the limit, as the first.
    <Fact> Public Sub SecondPreviewOnTheSameComponentCountsEachReadingOnce()
        Dim ids() As Long = GraphPrintTests.Install()
        Run(Sub()
                Dim sv As clsGraphStdVal.tGraphStdVal = GraphPrintTests.StdVal()
                sv.HpAIS = 120 : sv.HpSIS = 120 : EvtaLia.modMain.objDB.GraphStdVal.UpdateRecord(sv)
                Dim pr As New EvtaLia.clsPrintOut, n As Integer
                For i As Integer = 1 To 2
                    Assert.NotNull(pr.MiniReport_PreView(n, CStr(ids(0)), "07:00", "23:00", {CStr(ids(1))}, "1", "2", "1", "2", "2",
                        "12-01-2026 10:00:00", "12-01-2026 10:00:00", 4, 24))
                    Dim c As Object = CType(Field(pr, "tCalcData"), Array).GetValue(0)
                    Assert.Equal({48.0, 0, 66.67}, {CDbl(Field(c, "nQtyEffective")), CDbl(Field(c, "nQtyInvalid")), Math.Round(CDbl(Field(c, "fMaxPrsRate")), 2)})
                    Assert.Equal(48, CType(Field(pr, "_GraphData"), Array).Length)
                Next
                Assert.NotNull(pr.Report_PreView(n, CStr(ids(0)), "07:00", "23:00", {CStr(ids(1))}, "12-01-2026 10:00:00", "", 0, 24))
                Assert.Equal(48, CType(Field(pr, "_GraphData"), Array).Length)
            End Sub)
    End Sub

    ' Cancel in the print status window ends that run only (.NET then hands the page handler e.Cancel set; Mono's print
    ' loop skips the handler, so it is handed so here): the next preview on the same component draws all its pages.
    <Fact> Public Sub ReportPrintsAgainAfterACancelledRun()
        Dim ids() As Long = GraphPrintTests.Install()
        Run(Sub()
                Dim pr As New EvtaLia.clsPrintOut, n As Integer
                Dim preview = Function(bMini As Boolean) If(bMini,
                    pr.MiniReport_PreView(n, CStr(ids(0)), "07:00", "23:00", {CStr(ids(1))}, "1", "2", "1", "2", "2", "12-01-2026 10:00:00", "12-01-2026 10:00:00", 4, 24),
                    pr.Report_PreView(n, CStr(ids(0)), "07:00", "23:00", {CStr(ids(1))}, "12-01-2026 10:00:00", "", 0, 24))
                For Each bMini As Boolean In {True, False}
                    Dim doc As PrintDocument = preview(bMini), r As New Drawing.Rectangle(0, 0, 850, 1100)
                    Dim e As New PrintPageEventArgs(Drawing.Graphics.FromImage(New Drawing.Bitmap(850, 1100)), r, r, doc.DefaultPageSettings) With {.Cancel = True}
                    GetType(EvtaLia.clsPrintOut).GetMethod(If(bMini, "PrintMiniReport_PrintPage", "PrintReport_PrintPage"), BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pr, {doc, e})
                    e.Graphics.Dispose()
                    doc = preview(bMini)
                    Dim pc As New PreviewPrintController
                    doc.PrintController = pc
                    doc.Print()
                    Assert.Equal({If(bMini, 2, 7), n}, {n, pc.GetPreviewPageInfo().Length})
                Next
            End Sub)
    End Sub

    ' Mini report preview of recording 1 (readings every 30 min from 12-01 10:00) cut to 12:00-24:00: page 2 lists the
    ' window's 24 readings, 12:00 (No. 5) to 23:30 (No. 28), one 11-unit row each from y = 200; the 4 before it are left out.
    <Fact> Public Sub MiniReportListsTheWholeWindowWhenReadingsPrecedeIt()
        Dim ids() As Long = GraphPrintTests.Install()
        Run(Sub()
                Dim m As clsMeasMain.tMeasMain = Recording(ids(1))
                m.StartAll = #2026-12-01 12:00:00# : m.PeriodAll = 12 : EvtaLia.modMain.objDB.MeasMain.UpdateRecord2(m, CStr(m.ID))
                Dim sStart As String = EvtaLia.modMain.ChgDateFormatToString(m.StartAll, EvtaLia.modMain.sLang, EvtaLia.modMain.sArea, True, True, True)
                Dim pr As New EvtaLia.clsPrintOut, n As Integer, pc As New PreviewPrintController
                Dim doc As PrintDocument = pr.MiniReport_PreView(n, CStr(ids(0)), "07:00", "23:00", {CStr(ids(1))}, "1", "2", "1", "2", "2", sStart, sStart, 4, 12)
                doc.PrintController = pc
                doc.Print()
                ' ink in the left column's rows 1, 24 and 25 of page 2, as the preview window shows it
                Dim p2 As Drawing.Bitmap = CType(pc.GetPreviewPageInfo()(1).Image, Drawing.Bitmap)
                Dim row = Function(k As Integer) Enumerable.Range(30, 270).Any(Function(x) Enumerable.Range(203 + 11 * k, 5).Any(Function(y) p2.GetPixel(x, y).R < 128))
                Assert.Equal({True, True, False}, {row(0), row(23), row(24)})
            End Sub)
    End Sub

End Class
