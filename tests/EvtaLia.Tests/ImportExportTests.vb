' File > Export (frmSearchAndExport in export mode) and File > Import (frmImport), through the forms and their file dialogs.
Imports EvtaLia.modMain

Public Class ImportExportTests

    ' Answers the next file dialog as a user does: types the file name and presses Open or Save.
    Private Shared Sub AnswerFileDialog(sFile As String)
        GraphPrintTests.Later(Function() GraphPrintTests.Open(Of Form)() IsNot Nothing AndAlso GraphPrintTests.Open(Of Form)().GetType().FullName.EndsWith("CommonDialog+DialogForm"),
                              Sub()
                                  Dim d As Form = GraphPrintTests.Open(Of Form)()
                                  d.Controls.OfType(Of ComboBox)().First(Function(c) c.TabIndex = 1).Text = sFile
                                  d.AcceptButton.PerformClick()
                              End Sub)
    End Sub

    ' Exports one recording from File > Export in format 1 (EvtaLia CSV) or 2 (DrPro2 CSV and DAT).
    Private Shared Sub Export(lRec As Long, nFormat As Integer, sFile As String)
        fmMain.mnuItem12.PerformClick()
        Dim s = fmSearchAndExport
        s.btnSearch.PerformClick()
        If nFormat = 1 Then s.rdbFormat1.Checked = True Else s.rdbFormat2.Checked = True
        For r As Integer = 0 To s.vasDisp2.ActiveSheet.RowCount - 1
            If s.vasDisp2.ActiveSheet.GetText(r, 4) = CStr(lRec) Then ClickCell(s.vasDisp2, r, 0)
        Next
        AnswerFileDialog(sFile)
        s.btnExport.PerformClick()
        s.Close()
    End Sub

    ' Imports a file from File > Import into the patient chosen in the form's tree, or with no patient chosen.
    Private Shared Sub Import(sFile As String, Optional lPatient As Long = 0)
        fmMain.mnuItem11.PerformClick()
        Dim f = fmImport
        f.chkUseTree.Checked = lPatient <> 0
        If lPatient <> 0 Then f.trvGroup.SelectedNode = Node(f.trvGroup.Nodes, "Person", lPatient)
        AnswerFileDialog(sFile)
        f.btnImport.PerformClick()
        f.Close()
    End Sub

    Private Shared Function Patients(sKarte As String) As ControlDB.clsPatient.tPatient()
        Dim t() As ControlDB.clsPatient.tPatient = Nothing
        objDB.Patient.GetData("WHERE KarteNO = '" & sKarte & "'", t, 0)
        Return t
    End Function

    Private Shared Function Latest(lPatient As Long) As ControlDB.clsMeasMain.tMeasMain
        Dim t() As ControlDB.clsMeasMain.tMeasMain = Nothing
        objDB.MeasMain.GetData("WHERE PatientID = " & lPatient & " ORDER BY ID DESC", t, 0)
        Return t(0)
    End Function

    Private Shared Function NewDir() As String
        Return IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
    End Function

    ' A female patient's recording goes out as an EvtaLia CSV and comes back, on a computer without the patient, as
    ' that patient with her 48 readings.
    <Fact> Public Sub ARecordingIsExportedAndImportedBack()
        Dim ids() As Long = GraphPrintTests.Install(), sDir As String = NewDir()
        Run(Sub()
                objDB.ExecuteFreeSQL("UPDATE Patient SET Sex = 2 WHERE ID = " & ids(0), "")
                Export(ids(1), 1, sDir & "/k1.csv")
                objDB.ExecuteFreeSQL("DELETE FROM Patient WHERE ID = " & ids(0), "")
                Import(sDir & "/k1.csv")
                Dim p = Patients("K1")(0)
                Assert.Equal({"Test", "Taro", "2"}, {p.LastName, p.FirstName, CStr(p.Sex)})
                Assert.Equal(48, GraphPrintTests.Readings(Latest(p.ID).ID).Length)
                Assert.Empty(Shown)
            End Sub)
    End Sub

    ' The DrPro2 CSV and DAT of a female patient with blank O errors, the DAT with its .p30 patient file (8 bytes, then
    ' the record: sleep time at 854, wake time at 865) into the chosen patient, and an EvtaLia CSV with no area set.
    <Fact> Public Sub OlderFormatsAndAnEmptyAreaAreReadBack()
        Dim ids() As Long = GraphPrintTests.Install(), sDir As String = NewDir()
        Run(Sub()
                objDB.ExecuteFreeSQL("UPDATE Patient SET Sex = 2 WHERE ID = " & ids(0), "")
                objDB.ExecuteFreeSQL("UPDATE MeasSub SET OError = '' WHERE MeasureID = " & ids(1), "")
                Export(ids(1), 2, sDir & "/N2.csv")
                Assert.Empty(Shown)
                Assert.Equal("#END", IO.File.ReadAllLines(sDir & "/N2.dat").Last())
                Import(sDir & "/N2.csv")
                Assert.Equal(2, Patients("N2")(0).Sex)

                Dim b(8 + 898 - 1) As Byte
                Text.Encoding.ASCII.GetBytes("22:30").CopyTo(b, 8 + 854)
                Text.Encoding.ASCII.GetBytes("06:30").CopyTo(b, 8 + 865)
                IO.File.WriteAllBytes(sDir & "/N2.p30", b)
                Import(sDir & "/N2.dat", ids(0))
                Dim r = Latest(ids(0)), p = Patients("K1")(0)
                Assert.Equal({"2D", "48", "06:30", "22:30"}, {r.ModeCSV, CStr(GraphPrintTests.Readings(r.ID).Length), r.RiseTime, r.BedTime})
                Assert.Equal({"Test", "Taro", "1", "2", "1960"}, {p.LastName, p.FirstName, CStr(p.FolderID), CStr(p.Sex), CStr(p.Birthday.Year)})

                Dim sL As String = sLang, sA As String = sArea
                sLang = "fr" : sArea = ""
                Try
                    Export(ids(2), 1, sDir & "/F3.csv")
                    Import(sDir & "/F3.csv", ids(0))
                Finally
                    sLang = sL : sArea = sA
                End Try
                Assert.Equal("3C", Latest(ids(0)).ModeCSV)
                Assert.Empty(Shown)
            End Sub)
    End Sub

End Class
