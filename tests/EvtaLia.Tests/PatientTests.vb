Imports EvtaLia.modMain

''' <summary>The patient jobs as a user runs them from the main window, and the rules they rest on.</summary>
Public Class PatientTests

    ''' <summary>
    ''' Runs the WHERE clause through Patient.GetData and gives an empty array when no row leaves t
    ''' set, so callers can use Assert.Empty, Assert.Single or Length without a Nothing check.
    ''' </summary>
    Private Shared Function Patients(sWhere As String) As ControlDB.clsPatient.tPatient()
        Dim t() As ControlDB.clsPatient.tPatient = Nothing
        Dim n As Long
        objDB.Patient.GetData(sWhere, t, n)
        Return If(t, New ControlDB.clsPatient.tPatient() {})
    End Function

    ''' <summary>A patient put in as frmEntryPatientSimple does (Patient.InsertRecord); returns its ID.</summary>
    Private Shared Function AddPatient(sKarte As String, nFolder As Long, Optional nSex As Integer = 1) As Long
        ' The last name is "L" followed by the chart number, so chart K701 gets last name LK701,
        ' which the search test types in. Every patient added here has Exclude set and the FIXDATE
        ' birthday.
        Dim t As New ControlDB.clsPatient.tPatient With {.KarteNO = sKarte, .FolderID = nFolder, .LastName = "L" & sKarte, .FirstName = "F", .Sex = nSex, .Birthday = FIXDATE, .Exclude = True}
        objDB.Patient.InsertRecord(t)
        ' The new ID is not returned by InsertRecord, so the row is read back by chart number and
        ' the first match is taken. Chart numbers passed in must therefore be distinct.
        Return Patients("WHERE KarteNo = '" & sKarte & "'")(0).ID
    End Function

    ''' <summary>A recording put in as frmRcvData.SaveMeasData does (MeasMain.InsertRecord, MeasSub.PutData); returns its ID.</summary>
    Private Shared Function AddRecording(nPatient As Long, dtStart As DateTime, ParamArray nSys() As Integer) As Long
        ' Each recording header uses machine TM-2430 and has DataSelected set. The whole and part
        ' periods both start at dtStart, with periods 24 and 1.
        Dim m As New ControlDB.clsMeasMain.tMeasMain With {.PatientID = nPatient, .MeasDateTime = dtStart, .MeasMach = "TM-2430", .DataSelected = True, .StartAll = dtStart, .PeriodAll = 24, .StartPart = dtStart, .PeriodPart = 1}
        Dim sErr As String = ""
        objDB.MeasMain.InsertRecord(m, sErr)
        Dim tm() As ControlDB.clsMeasMain.tMeasMain = Nothing
        Dim n As Long
        ' The newest row of the patient, by ID descending, is taken as the one just inserted. Its
        ' ID becomes the MeasureID of the readings below.
        objDB.MeasMain.GetData("WHERE PatientID = " & nPatient & " ORDER BY ID DESC", tm, n)
        ' One reading per value given; with no values the array has zero length and PutData gets
        ' an empty array.
        Dim ts(nSys.Length - 1) As ControlDB.clsMeasSub.tMeasSub
        For i As Integer = 0 To nSys.Length - 1
            ' Readings are 30 minutes apart from dtStart. OPp is stored as the value minus 80 and
            ' ODia as 80, so 120 gives OPp 40 and ODia 80. OError "0" and KorO 2 are the same for
            ' every reading.
            ts(i) = New ControlDB.clsMeasSub.tMeasSub With {.MeasureID = tm(0).ID, .MeasDateTime = dtStart.AddMinutes(30 * i), .KorO = 2, .OPp = nSys(i) - 80, .ODia = 80, .OPul = 70, .OError = "0", .DataID = "", .Comment = ""}
        Next
        ' All readings of the recording go in with one PutData call.
        objDB.MeasSub.PutData(ts, sErr)
        Return tm(0).ID
    End Function

    ''' <summary>Leaves a field: the field loses the focus, as when the user moves on.</summary>
    Private Shared Sub LeaveField(c As Control)
        ' OnLostFocus is protected, so it is called through reflection to raise the control's
        ' LostFocus handlers. The forms' save-on-leave code then runs without a real focus change,
        ' which the test process may not get.
        GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    <Fact> Public Sub WizardRegistersAPatientIntoTheChosenFolderAndDropsItsTempRow()
        SingleUserInstall()
        Run(Sub()
                ' The first menu item of the patient menu opens the registration wizard. Merely
                ' opening it puts a TEMP row in Patient, as the next assert checks.
                fmMain.mnuItem21.PerformClick()
                Dim f = fmEntryPatient
                Assert.Single(Patients("WHERE KarteNo = 'TEMP'"))
                ClickNode(f.trvGroup.Nodes(0))
                ' MenuItem1 adds a new folder node looked up by ID -1 while its label is being
                ' edited. Committing that edit with no name typed leaves no such node.
                f.MenuItem1.PerformClick()
                Node(f.trvGroup.Nodes, "Folder", -1).EndEdit(False)
                Assert.Null(Node(f.trvGroup.Nodes, "Folder", -1))
                ' The first child of the root is folder 2, which the assert below finds as the new
                ' patient's FolderID.
                ClickNode(f.trvGroup.Nodes(0).Nodes(0))
                f.txtKarte.Text = "K100"
                f.txtName2.Text = "Smith"
                f.txtName1.Text = "Ann"
                ' Stepping forward, back and forward again across the pages must keep the fields
                ' typed in, and still leave btnEntry enabled at the end.
                f.btnNext.PerformClick()
                f.btnNext.PerformClick()
                f.btnPrev.PerformClick()
                f.btnNext.PerformClick()
                f.btnNext.PerformClick()
                Assert.True(f.btnEntry.Enabled)
                Answer("OK")
                f.btnEntry.PerformClick()
                Dim p = Patients("WHERE KarteNo = 'K100'")
                ' No sex was chosen in the wizard, so the stored Sex is 0.
                Assert.Equal({"Smith", "2", "0"}, {p(0).LastName, CStr(p(0).FolderID), CStr(p(0).Sex)})
                f.btnExit.PerformClick()
                ' Exiting the wizard removes its TEMP row.
                Assert.Empty(Patients("WHERE KarteNo = 'TEMP'"))
            End Sub)
    End Sub

    <Fact> Public Sub PatientWindowBrowsesAFolderOpensAPatientAndSavesEditedFields()
        SingleUserInstall()
        Run(Sub()
                Dim nP As Long = AddPatient("K200", 1)
                Dim nR As Long = AddRecording(nP, #1/10/2026 8:00:00 AM#, 120, 130)
                AddPatient("K201", 1)
                fmMain.mnuItem22.PerformClick()
                Dim f = fmDspPatient
                ClickNode(f.trvGroup.Nodes(0))
                ' Clicking the root lists its patients in vasPatient: the two added to folder 1.
                Assert.Equal(2, f.vasPatient.ActiveSheet.RowCount)
                ClickNode(Node(f.trvGroup.Nodes, "Person", nP))
                Assert.True(f.vasHistory.Visible)
                ' Column 6 of the history sheet holds the recording ID; the tests below use it to
                ' tell rows apart.
                Assert.Equal(CStr(nR), f.vasHistory.ActiveSheet.GetText(0, 6))
                f.txtLastName.Text = "Jones"
                LeaveField(f.txtLastName)
                ' Leaving the field saves it at once. The tree label is first name then last name,
                ' so "F" and "Jones" give "F Jones".
                Assert.Equal("Jones", Patients("WHERE ID = " & nP)(0).LastName)
                Assert.Equal("F Jones", Node(f.trvGroup.Nodes, "Person", nP).Text)
                ' K201 already belongs to another patient, so leaving the field shows M1010 and
                ' M1085 and saves nothing. The box keeps the refused text, even after another
                ' field is left, while the stored chart number stays K200.
                f.txtKarte.Text = "K201"
                LeaveField(f.txtKarte)
                Assert.Contains(Msg("M1010") & vbCr & Msg("M1085"), Shown)
                Assert.Single(Patients("WHERE KarteNo = 'K201'"))
                LeaveField(f.txtAddress)
                Assert.Equal({"K200", "K201"}, {Patients("WHERE ID = " & nP)(0).KarteNO, f.txtKarte.Text})
                ClickCell(f.vasHistory, 0, 0)
                ' With a history row chosen, the recording's fields save on leave as well: hour
                ' "07" lands at the start of RiseTime.
                f.cmbWpHH.SelectedIndex = f.cmbWpHH.FindString("07")
                LeaveField(f.cmbWpHH)
                f.txtRecorderID.Text = "R9"
                LeaveField(f.txtRecorderID)
                Dim r = Recording(nR)
                Assert.Equal({"07:", "R9"}, {Left(r.RiseTime, 3), r.RecorderID})
            End Sub)
    End Sub

    <Fact> Public Sub RecordingsAreSelectedTickedClearedSortedAndTheirReadingsEdited()
        SingleUserInstall()
        Run(Sub()
                Dim nP As Long = AddPatient("K300", 1)
                Dim nA As Long = AddRecording(nP, #1/10/2026 8:00:00 AM#, 120, 130)
                Dim nB As Long = AddRecording(nP, #1/12/2026 8:00:00 AM#, 140)
                fmMain.mnuItem22.PerformClick()
                Dim f = fmDspPatient
                ClickNode(Node(f.trvGroup.Nodes, "Person", nP))
                ' The history lists the newest recording first, so nB (12 January) is row 0 before
                ' any sort button is pressed.
                Assert.Equal(CStr(nB), f.vasHistory.ActiveSheet.GetText(0, 6))
                ClickCell(f.vasHistory, 1, 0)
                ' Clicking a history row marks that recording LastSelected and clears the flag on
                ' the other.
                Assert.Equal({True, False}, {Recording(nA).LastSelected, Recording(nB).LastSelected})
                Assert.Equal(2, f.vasMeas.ActiveSheet.RowCount)
                Assert.Equal({"80", Msg("L2008")}, {f.vasMeas.ActiveSheet.GetText(0, 2), f.vasMeas.ActiveSheet.GetText(0, 7)})
                ' A click in column 4 clears nB's DataSelected. The wait is there because the
                ' assert does not find the flag cleared right after the click.
                ClickCell(f.vasHistory, 0, 4)
                WaitFor(Function() Not Recording(nB).DataSelected)
                Assert.Equal({False, True}, {Recording(nA).LastSelected, Recording(nB).LastSelected})
                ' tlbBtnGraph14 also clears DataSelected on nA, which is now the recording not
                ' chosen.
                Press(f.tlbBtnGraph14)
                Assert.False(Recording(nA).DataSelected)
                ' tlbBtnGraph11 puts the oldest recording first and tlbBtnGraph12 the newest, as
                ' the ID in column 6 shows.
                Press(f.tlbBtnGraph11)
                Assert.Equal(CStr(nA), f.vasHistory.ActiveSheet.GetText(0, 6))
                Press(f.tlbBtnGraph12)
                Assert.Equal(CStr(nB), f.vasHistory.ActiveSheet.GetText(0, 6))
                Press(f.tlbBtnGsel2)
                Press(f.tlbBtnGsel1)
                ' The second click on column 10 opens the cell editor. Clicking another cell then
                ' commits the comment, which is then in MeasSub.
                ClickCell(f.vasMeas, 0, 10)
                ClickCell(f.vasMeas, 0, 10)
                f.vasMeas.EditingControl.Text = "cuff loose"
                ClickCell(f.vasMeas, 0, 0)
                Dim t() As ControlDB.clsMeasSub.tMeasSub = Nothing
                objDB.MeasSub.GetData("WHERE MeasureID = " & nB, t, 0)
                Assert.Equal("cuff loose", t(0).Comment)
                ' A single click in column 9 sets Exclude on that reading in the database.
                ClickCell(f.vasMeas, 0, 9)
                objDB.MeasSub.GetData("WHERE MeasureID = " & nB, t, 0)
                Assert.True(t(0).Exclude)
            End Sub)
    End Sub

    <Fact> Public Sub QuickRegistrationPutsAPatientIntoTheSelectedFolderAndRefreshesTheTree()
        SingleUserInstall()
        Run(Sub()
                fmMain.mnuItem22.PerformClick()
                Dim f = fmDspPatient
                ' The quick registration form takes the folder selected in the tree, here folder
                ' 2.
                ClickNode(f.trvGroup.Nodes(0).Nodes(0))
                Press(f.tlbBtnPerson1)
                Dim q = fmEntryPatientSimple
                q.txtKarte.Text = "K400"
                q.txtLastName.Text = "Brown"
                q.txtFirstName.Text = "Bo"
                ' Index 2 of cmbSex stores Sex 2. Patients added this way have Exclude set, like
                ' those from AddPatient.
                q.cmbSex.SelectedIndex = 2
                Answer("OK")
                q.btnEntry.PerformClick()
                Dim p = Patients("WHERE KarteNo = 'K400'")
                Assert.Equal({"2", "2", "True"}, {CStr(p(0).FolderID), CStr(p(0).Sex), CStr(p(0).Exclude)})
                ' The new patient appears at once under the tag prefix PersonF, with the label
                ' first name then last name.
                Assert.Equal("Bo Brown", Node(f.trvGroup.Nodes, "PersonF", p(0).ID).Text)
                ' After a successful entry the chart box is emptied for the next patient.
                Assert.Equal("", q.txtKarte.Text)
            End Sub)
    End Sub

    ''' <summary>Types a name into the tree's label editor and presses Enter.</summary>
    Private Shared Sub TypeLabel(tree As TreeView, sText As String)
        ' While a label is being edited the TreeView holds the edit TextBox as a child control.
        ' First throws when no edit is open, so this helper must follow a command that started
        ' one.
        tree.Controls.OfType(Of TextBox)().First().Text = sText
        ' EndEdit(False) commits the typed text as Enter does, so the form's AfterLabelEdit
        ' handling decides whether to keep it.
        tree.SelectedNode.EndEdit(False)
    End Sub

    ''' <summary>Drops a dragged tree node onto another node of the same tree.</summary>
    Private Shared Sub DragNode(n As TreeNode, onto As TreeNode)
        ' DragEventArgs carries screen coordinates, so a point 2 pixels inside the target node is
        ' converted from tree to screen coordinates. The drop handler can then map it back onto
        ' that node.
        Dim p As Point = onto.TreeView.PointToScreen(New Point(onto.Bounds.X + 2, onto.Bounds.Y + 2))
        Dim a As New DragEventArgs(New DataObject(n), 0, p.X, p.Y, DragDropEffects.Move, DragDropEffects.Move)
        ' The drop is raised on the dragged node's own tree, so both nodes must belong to the same
        ' TreeView.
        GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(n.TreeView, New Object() {a})
    End Sub

    Private Shared Function Folders(sWhere As String) As ControlDB.clsFolder.tFolder()
        Dim t() As ControlDB.clsFolder.tFolder = Nothing
        ' Same empty-array rule as Patients; an empty sWhere returns every folder.
        objDB.Folder.GetData(sWhere, t)
        Return If(t, New ControlDB.clsFolder.tFolder() {})
    End Function

    <Fact> Public Sub FoldersAreAddedRenamedFilledByDragAndDropAndDeleted()
        SingleUserInstall()
        Run(Sub()
                Dim nP As Long = AddPatient("K500", 1)
                fmMain.mnuItem22.PerformClick()
                Dim f = fmDspPatient
                ClickNode(f.trvGroup.Nodes(0))
                ' tlbBtnTree1 adds a sub-folder under the selected folder and opens its label
                ' edit. The name typed is stored with ParentID 1, the root.
                Press(f.tlbBtnTree1)
                TypeLabel(f.trvGroup, "Ward A")
                Dim nF As Long = Folders("WHERE Name = 'Ward A' AND ParentID = 1")(0).ID
                Dim fn As TreeNode = Node(f.trvGroup.Nodes, "Folder", nF)
                ClickNode(fn)
                ' tlbBtnTree3 renames the selected folder through the same label editor.
                Press(f.tlbBtnTree3)
                TypeLabel(f.trvGroup, "Ward B")
                Assert.Equal("Ward B", Folders("WHERE ID = " & nF)(0).Name)
                Press(f.tlbBtnTree3)
                ' A 51-character name is refused: the node keeps "Ward B", and the still-open edit
                ' is cancelled on the next line.
                TypeLabel(f.trvGroup, New String("x"c, 51))
                Assert.Equal("Ward B", fn.Text)
                fn.EndEdit(True)
                ' Dropping a patient onto a folder moves the patient into it.
                DragNode(Node(f.trvGroup.Nodes, "Person", nP), fn)
                Assert.Equal(nF, Patients("WHERE ID = " & nP)(0).FolderID)
                ' Dropping a folder onto folder 2 re-parents it there.
                DragNode(fn, f.trvGroup.Nodes(0).Nodes(0))
                Assert.Equal(2L, Folders("WHERE ID = " & nF)(0).ParentID)
                ClickNode(Node(f.trvGroup.Nodes, "Folder", nF))
                Press(f.tlbBtnTree1)
                TypeLabel(f.trvGroup, "Bed 1")
                Dim nInner As Long = AddPatient("K501", Folders("WHERE Name = 'Bed 1' AND ParentID = " & nF)(0).ID)
                ' Dropping a folder into its own sub-folder is refused, and ParentID stays 2.
                DragNode(Node(f.trvGroup.Nodes, "Folder", nF), Node(f.trvGroup.Nodes, "Folder", Folders("WHERE Name = 'Bed 1'")(0).ID))
                Assert.Equal(2L, Folders("WHERE ID = " & nF)(0).ParentID)
                ClickNode(Node(f.trvGroup.Nodes, "Folder", nF))
                Answer("OK")
                ' After the M1040/M1041 question is answered OK, the folder, its sub-folder and
                ' the patients of both are deleted.
                Press(f.tlbBtnTree2)
                Assert.Equal(Msg("M1040") & vbCr & Msg("M1041"), Shown.Last())
                Assert.Empty(Folders("WHERE ID = " & nF & " OR ParentID = " & nF))
                Assert.Empty(Patients("WHERE ID IN (" & nP & ", " & nInner & ")"))
                Assert.Null(Node(f.trvGroup.Nodes, "Folder", nF))
            End Sub)
    End Sub

    <Fact> Public Sub APatientIsDeletedFromTheListAndTheExcludedFolderIsEmptiedFromTheFileMenu()
        SingleUserInstall()
        Run(Sub()
                Dim nKept As Long = AddPatient("K600", 1)
                AddPatient("K601", 1)
                Dim nGone As Long = AddPatient("K602", 2)
                AddPatient("K603", 2)
                fmMain.mnuItem22.PerformClick()
                Dim f = fmDspPatient
                ClickNode(f.trvGroup.Nodes(0))
                ' Row 1 of the list is K601, so K600 is the only patient left in folder 1.
                ClickCell(f.vasPatient, 1, 0)
                Answer("OK")
                Press(f.tlbBtnPerson2)
                Assert.Equal(Msg("M1036"), Shown.Last())
                Assert.Equal({"K600"}, Patients("WHERE FolderID = 1").Select(Function(p) p.KarteNO))
                ' nKept + 1 is K601's ID, because AddPatient ran for it right after K600.
                Assert.Null(Node(f.trvGroup.Nodes, "Person", nKept + 1))
                ClickNode(Node(f.trvGroup.Nodes, "Person", nGone))
                ' MenuItem14 of the main window deletes every patient of folder 2 and leaves
                ' folder 1 as it is.
                fmMain.MenuItem14.PerformClick()
                Assert.Empty(Patients("WHERE FolderID = 2"))
                Assert.Equal(0, Node(f.trvGroup.Nodes, "Folder", 2).Nodes.Count)
                Assert.NotNull(Node(f.trvGroup.Nodes, "Person", nKept))
            End Sub)
    End Sub

    <Fact> Public Sub SearchFindsRecordingsByNameAndDateAndARowOpensThatPatient()
        SingleUserInstall()
        Run(Sub()
                AddRecording(AddPatient("K700", 1), #1/10/2026 8:00:00 AM#, 120)
                Dim nP As Long = AddPatient("K701", 1)
                Dim nR As Long = AddRecording(nP, #1/20/2026 9:30:17 AM#, 130)
                AddRecording(nP, #1/22/2026 9:30:00 AM#, 130)
                fmMain.mnuItem22.PerformClick()
                Dim f = fmDspPatient
                ClickNode(f.trvGroup.Nodes(0))
                Press(f.tlbBtnTree5)
                Dim s = fmSearchAndExport
                ' Opened from the root, the search window lists all three recordings.
                Assert.Equal(3, s.vasDisp2.ActiveSheet.RowCount)
                s.txtNameLast.Text = "LK701"
                s.rdbDate2.Checked = True
                ' The end date 20 January still finds the recording of 9:30:17 that day, while 10
                ' and 22 January fall outside the range.
                s.dtpStart.Value = #1/15/2026#
                s.dtpEnd.Value = #1/20/2026#
                s.btnSearch.PerformClick()
                Assert.Equal(1, s.vasDisp2.ActiveSheet.RowCount)
                ClickCell(s.vasDisp2, 0, 0)
                ' Clicking a found row selects that patient's node, under the PersonM prefix. It
                ' also makes that recording the active history row.
                Assert.Equal("PersonM:" & nP, CStr(f.trvGroup.SelectedNode.Tag))
                Assert.Equal("K701", f.txtKarte.Text)
                Assert.Equal(CStr(nR), f.vasHistory.ActiveSheet.GetText(f.vasHistory.ActiveSheet.ActiveRowIndex, 6))
            End Sub)
    End Sub

    ' ---- The rules the jobs rest on ----

    <Fact> Public Sub RegistrationRefusesMissingRequiredFieldsAndATakenChartNumber()
        SingleUserInstall()
        Run(Sub()
                AddPatient("K800", 1)
                fmMain.mnuItem21.PerformClick()
                Dim w = fmEntryPatient
                w.txtKarte.Text = "K800"
                w.txtName1.Text = "Ann"
                ' The wizard reaches btnEntry with no last name. That is refused with M1063 before
                ' the chart number is checked.
                w.btnNext.PerformClick()
                w.btnNext.PerformClick()
                w.btnNext.PerformClick()
                Answer("OK")
                w.btnEntry.PerformClick()
                Assert.Equal(Msg("M1063"), Shown.Last())
                w.txtName2.Text = "Smith"
                Answer("OK")
                w.btnEntry.PerformClick()
                ' The wizard's refusal of a taken chart number adds M1085 to M1010; the quick form
                ' below shows M1010 alone.
                Assert.Equal(Msg("M1010") & vbCr & Msg("M1085"), Shown.Last())
                Assert.Single(Patients("WHERE KarteNo = 'K800'"))
                w.btnExit.PerformClick()
                fmMain.mnuItem22.PerformClick()
                Press(fmDspPatient.tlbBtnPerson1)
                Dim q = fmEntryPatientSimple
                q.txtKarte.Text = "K800"
                q.txtLastName.Text = "Smith"
                Answer("OK")
                q.btnEntry.PerformClick()
                Assert.Equal(Msg("M1063"), Shown.Last())
                q.txtFirstName.Text = "Ann"
                Answer("OK")
                q.btnEntry.PerformClick()
                Assert.Equal(Msg("M1010"), Shown.Last())
                Assert.Single(Patients("WHERE KarteNo = 'K800'"))
            End Sub)
    End Sub

    <Fact> Public Sub DeletionsAskFirstAndTheRootFolderIsKept()
        SingleUserInstall()
        Run(Sub()
                AddPatient("K900", 2)
                fmMain.mnuItem22.PerformClick()
                Dim f = fmDspPatient
                ClickNode(f.trvGroup.Nodes(0))
                ' The root folder cannot be deleted: M1023 is shown and nothing is asked.
                Press(f.tlbBtnTree2)
                Assert.Equal(Msg("M1023"), Shown.Last())
                ClickNode(f.trvGroup.Nodes(0).Nodes(0))
                Answer("Cancel")
                Press(f.tlbBtnTree2)
                Assert.Equal(Msg("M1040") & vbCr & Msg("M1041"), Shown.Last())
                Assert.Single(Folders("WHERE ID = 2"))
                ClickCell(f.vasPatient, 0, 0)
                Answer("Cancel")
                Press(f.tlbBtnPerson2)
                Assert.Equal(Msg("M1036"), Shown.Last())
                Assert.Single(Patients("WHERE KarteNo = 'K900'"))
                ' An empty WHERE lists all folders: the root and folder 2 both remain.
                Assert.Equal(2, Folders("").Length)
            End Sub)
    End Sub

    <Fact> Public Sub SearchRefusesAnEndDateBeforeTheStartDate()
        SingleUserInstall()
        Run(Sub()
                AddRecording(AddPatient("K950", 1), #1/10/2026 8:00:00 AM#, 120)
                fmMain.mnuItem22.PerformClick()
                Press(fmDspPatient.tlbBtnTree5)
                Dim s = fmSearchAndExport
                s.rdbDate2.Checked = True
                s.dtpStart.Value = #1/11/2026#
                s.dtpEnd.Value = #1/10/2026#
                s.btnSearch.PerformClick()
                ' An end date before the start date shows M1088 and keeps the list from opening.
                Assert.Equal(Msg("M1088"), Shown.Last())
                Assert.Equal(1, s.vasDisp2.ActiveSheet.RowCount)
                s.dtpEnd.Value = #1/11/2026#
                s.btnSearch.PerformClick()
                Assert.Equal(0, s.vasDisp2.ActiveSheet.RowCount)
                ' Start 18:00 and end 07:00 on the same day raise no M1088 and still find the
                ' 08:00 recording. Only the dates take part in both the check and the filter.
                s.dtpStart.Value = #1/10/2026 6:00:00 PM#
                s.dtpEnd.Value = #1/10/2026 7:00:00 AM#
                Shown.Clear()
                s.btnSearch.PerformClick()
                Assert.Empty(Shown)
                Assert.Equal(1, s.vasDisp2.ActiveSheet.RowCount)
            End Sub)
    End Sub

    <Fact> Public Sub AViewerGetsNoFolderMenuOnTheTree()
        SingleUserInstall()
        ' Authority is shared state, so the Finally block below puts it back for the tests that
        ' follow.
        Authority = 10      ' as frmLogin sets it for a Viewer
        Try
            Run(Sub()
                    fmMain.mnuItem22.PerformClick()
                    ' The handler throws if the context menu pops up, so the right click passes
                    ' only when no folder menu is shown.
                    AddHandler fmDspPatient.cntMnuTree.Popup, Sub() Throw New InvalidOperationException("folder menu shown")
                    ClickNode(fmDspPatient.trvGroup.Nodes(0), MouseButtons.Right)
                End Sub)
        Finally
            Authority = PropertyAuthority.Administrator
        End Try
    End Sub

End Class
