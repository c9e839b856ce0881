' The insurance report and the analysis section window, through the forms' own handlers.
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

End Class
