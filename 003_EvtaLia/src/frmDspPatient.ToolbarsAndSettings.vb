' Handles the patient display form's toolbars, its folder tree commands and its per-field edits,
' and writes each change to the database through objDB. The folder add, delete and rename commands
' act on the node held in tndTemp. They share bTreeAction as a lock, and set nTreeAction to 1, 2
' or 3 to show which command is running. Patient edits go into tDataP(0) and are saved by
' UpdatePatientData. Each measurement-setting edit passes tDataMeasOne to GetMeasMainData,
' overwrites one field of tDataMeasOne(0), then saves it with UpdateMeasMainData.
Imports ControlDB.clsPatient
Imports ControlDB.clsFolder
Imports ControlDB.clsMeasMain
Imports FarPoint.Win.Spread


Partial Public Class frmDspPatient
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Unticks column 4 in every row of vasHistory's active sheet, then clears DataSelected on
    ''' every MeasMain row of the patient in lblPatientID and records LoginName as the updater. The
    ''' grid is cleared before the database call, so a failed update still leaves the grid unticked.
    ''' On a SQL failure or any exception it shows a message and returns False.
    ''' </summary>
    Private Function ClearReleaseChkBoxOnSpread() As Boolean
        Dim smsg As String

        Try
            With vasHistory
                ' SuspendLayout and ResumeLayout wrap the loop, so the grid is laid out once
                ' rather than once per row.
                .SuspendLayout()
                For i As Integer = 0 To .ActiveSheet.RowCount - 1
                    .ActiveSheet.SetValue(i, 4, False)
                Next
                .ResumeLayout()
            End With
            ' Concatenating False yields the text "False". Quotes in LoginName are doubled, so
            ' O'Neil becomes 'O''Neil' inside the literal. The patient ID is appended without
            ' quotes, as a numeric value.
            If objDB.ExecuteFreeSQL("UPDATE MeasMain SET DataSelected = " & False & ", UpdateUserName = " & _
                                    "'" & Replace(LoginName, "'", "''") & "' " & _
                                    "WHERE PatientID = " & lblPatientID.Text.Trim, smsg) = False Then
                MsgBox(smsg, MsgBoxStyle.Critical, rm.GetString("C4"))
                Return False
            End If


        Catch ex As Exception
            MsgBox("frmDspPatient:ClearReleaseChkBoxOnSpread:" + ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' The clicked button's index picks the action. Indexes 1, 2 and 3 forward to the folder add,
    ''' delete and rename handlers with the tree as sender. Index 5 opens the search-and-export
    ''' window scoped to a folder. Any other index does nothing.
    ''' </summary>
    Private Sub tlbTree_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbTree.ButtonClick
        Dim strFolderid() As String
        Dim nRecCount As Long
        Dim tData() As tPatient
        Dim smsg As String
        Dim sFolderid As String

        Select Case tlbTree.Buttons.IndexOf(e.Button)
            Case 1
                Call scmGroupAdd_Click(trvGroup, e)
            Case 2
                Call scmGroupDel_Click(trvGroup, e)
            Case 3
                Call scmGroupRen_Click(trvGroup, e)
            Case 5
                If Not trvGroup.SelectedNode Is Nothing Then
                    ' Node tags have the form "Kind:ID", for example "Folder:7" or "PersonM:12",
                    ' so Split gives the kind at index 0 and the ID at index 1.
                    strFolderid = Split(trvGroup.SelectedNode.Tag, ":")

                    If Not strFolderid Is Nothing Then
                        Select Case strFolderid(0)
                            Case "Folder"
                                sFolderid = strFolderid(1)
                            ' For a patient node, the patient row is read by ID and its FolderID
                            ' is used, so the search covers the patient's folder. If the lookup
                            ' does not return exactly one row, sFolderid stays Nothing.
                            Case Else
                                If objDB.Patient.GetData("WHERE ID = " & strFolderid(1), tData, nRecCount, smsg) = False Then
                                    MsgBox(smsg, MsgBoxStyle.Critical, rm.GetString("C4"))
                                Else
                                    If nRecCount = 1 Then
                                        sFolderid = tData(0).FolderID
                                    End If
                                End If
                        End Select

                    End If
                End If

                ' Only one search window is kept. If it already exists, it is just focused and its
                ' group is not changed. SetGroup is assigned before GoSearch runs, so the first
                ' search uses the folder.
                If fmSearchAndExport Is Nothing Then
                    fmSearchAndExport = New frmSearchAndExport()
                    fmSearchAndExport.SetGroup = sFolderid
                    fmSearchAndExport.MdiParent = fmMain
                    fmSearchAndExport.Show()
                    fmSearchAndExport.GoSearch()
                    fmSearchAndExport.WindowState = FormWindowState.Normal
                Else
                    fmSearchAndExport.Focus()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Does nothing while a tree command holds bTreeAction. Index 1 opens or focuses the simple
    ''' patient entry form and presets its folder. Index 2 deletes the current patient and then
    ''' reloads the list for the node that was selected.
    ''' </summary>
    Private Sub tlbPerson_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbPerson.ButtonClick
        Dim trvTemp As Windows.Forms.TreeNode
        Dim strFolderid() As String
        Dim tData() As ControlDB.clsFolder.tFolder
        Dim smsg As String

        If bTreeAction = True Then Exit Sub

        Select Case tlbPerson.Buttons.IndexOf(e.Button)
            Case 1
                If fmEntryPatientSimple Is Nothing Then
                    fmEntryPatientSimple = New frmEntryPatientSimple()
                    fmEntryPatientSimple.MdiParent = fmMain
                    fmEntryPatientSimple.Show()
                    fmEntryPatientSimple.WindowState = FormWindowState.Normal
                Else
                    fmEntryPatientSimple.Focus()
                End If
                ' A selected folder node passes its own ID; a selected patient node passes
                ' nothing. With no node selected, the first row of the ParentID = 0 query is used.
                If Not trvGroup.SelectedNode Is Nothing Then
                    strFolderid = Split(trvGroup.SelectedNode.Tag, ":")
                    If Not strFolderid Is Nothing Then
                        Select Case strFolderid(0)
                            Case "Folder"
                                ' Val turns "7" into 7.
                                fmEntryPatientSimple.SetFolderID = Val(strFolderid(1))
                        End Select
                    End If
                Else
                    If objDB.Folder.GetData("WHERE ParentID = 0", tData, smsg) = False Then
                        MsgBox(smsg, MsgBoxStyle.Critical, rm.GetString("C4"))
                    Else
                        fmEntryPatientSimple.SetFolderID = tData(0).ID
                    End If
                End If
            Case 2
                If Not trvGroup.SelectedNode Is Nothing Then
                    ' The node is captured before DeletePatient runs, so the reload below uses the
                    ' node that was selected at click time.
                    trvTemp = trvGroup.SelectedNode
                End If

                If DeletePatient() = False Then
                    Exit Sub
                End If
                If Not trvTemp Is Nothing Then
                    strFolderid = Nothing
                    strFolderid = Split(trvTemp.Tag, ":")
                    ' Reloads the patient list using the ID part of the saved node's tag.
                    ' Selection then moves to TopNode, and tndTemp is kept in step so later tree
                    ' commands act on that node.
                    Call DspInfoPatientAll(strFolderid(1), False)
                    trvGroup.SelectedNode = trvGroup.TopNode
                    tndTemp = trvGroup.SelectedNode
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Required checks run in a fixed order: Karte, last name, first name, then height and weight,
    ''' which must be numeric when not empty. The first failure shows a message. With bAuto, the
    ''' control is stored in cntrolErr for the caller; otherwise focus moves to it. If every check
    ''' passes, bAuto skips the confirm prompt. The fields are then copied into tDataP(0), and the
    ''' result of UpdatePatientData is returned. An empty lblPatientID returns False with no
    ''' message.
    ''' </summary>
    Private Function UpdatePatientInfo(ByVal bAuto As Boolean) As Boolean
        UpdatePatientInfo = False

        If lblPatientID.Text.Trim <> "" Then
            If txtKarte.Text.Trim = "" Then
                Call MsgBox(rm.GetString("M1063"), MsgBoxStyle.Exclamation, _
                            rm.GetString("C2"))
                If bAuto = True Then
                    cntrolErr = txtKarte
                Else
                    txtKarte.Focus()
                End If
            ElseIf txtLastName.Text.Trim = "" Then
                MsgBox(rm.GetString("M1063"), MsgBoxStyle.Exclamation, _
                        rm.GetString("C2"))
                If bAuto = True Then
                    cntrolErr = txtLastName
                Else
                    txtLastName.Focus()
                End If
            ElseIf txtFirstName.Text.Trim = "" Then
                MsgBox(rm.GetString("M1063"), MsgBoxStyle.Exclamation, _
                        rm.GetString("C2"))
                If bAuto = True Then
                    cntrolErr = txtFirstName
                Else
                    txtFirstName.Focus()
                End If
            ElseIf txtHeight.Text <> "" And IsNumeric(txtHeight.Text) = False Then
                MsgBox(rm.GetString("M1039"), MsgBoxStyle.Exclamation, _
                rm.GetString("C2"))

                If bAuto = True Then
                    cntrolErr = txtHeight
                    ' Height and weight sit on tab 0, so the tab index is recorded (or selected,
                    ' in the interactive path) together with the control.
                    nTabError = 0
                Else
                    tabPatient.SelectedIndex = 0
                    txtHeight.Focus()
                End If

            ElseIf txtWeight.Text <> "" And IsNumeric(txtWeight.Text) = False Then
                MsgBox(rm.GetString("M1046"), MsgBoxStyle.Exclamation, _
                rm.GetString("C2"))
                If bAuto = True Then
                    cntrolErr = txtWeight
                    nTabError = 0
                Else
                    tabPatient.SelectedIndex = 0
                    txtWeight.Focus()
                End If
            Else
                Dim nindex As Integer

                ' Both branches use index 0. The only difference is whether the user is asked to
                ' confirm, and Cancel returns False.
                If bAuto = True Then
                    nindex = 0
                ElseIf MsgBox(rm.GetString("M1026"), MsgBoxStyle.OKCancel + MsgBoxStyle.Question, _
                        rm.GetString("C1")) = MsgBoxResult.Cancel Then
                    Exit Function
                Else
                    nindex = 0
                End If
                tDataP(nindex).KarteNO = txtKarte.Text.Trim
                tDataP(nindex).LastName = txtLastName.Text.Trim
                tDataP(nindex).FirstName = txtFirstName.Text.Trim
                tDataP(nindex).Address = txtAddress.Text.Trim
                tDataP(nindex).Phone = txtPhone.Text.Trim
                tDataP(nindex).Email = txtEmail.Text.Trim
                tDataP(nindex).Sex = cmbSex.SelectedIndex
                tDataP(nindex).Birthday = dtpBirth.Value
                tDataP(nindex).Height = txtHeight.Text.Trim
                tDataP(nindex).Weight = txtWeight.Text.Trim
                tDataP(nindex).Insurance = txtInsurance.Text.Trim
                tDataP(nindex).Doctor = txtDoctor.Text.Trim
                tDataP(nindex).Medications = txtMedicine.Text.Trim

                ' The stored mode is the cmbID text at the index matching cmbMeasMode (the two are
                ' kept in step below). It is 0 when no mode is shown.
                tDataP(nindex).MeasMode = IIf(cmbMeasMode.Text = "", 0, cmbID.Text)
                ' Comments keep leading spaces because they use TrimEnd, while the other fields
                ' use Trim.
                tDataP(nindex).Comments1 = txtComment1.Text.TrimEnd
                tDataP(nindex).Comments2 = txtComment2.Text.TrimEnd
                tDataP(nindex).UpdateDateTime = Now

                If UpdatePatientData(tDataP(0), False, False) = True Then
                    UpdatePatientInfo = True
                End If
            End If
        End If

    End Function
    ''' <summary>
    ''' Every button on this toolbar does the same thing. It saves the patient fields with prompts,
    ''' and only if that succeeds does it save tDataMeasOne(0).
    ''' </summary>
    Private Sub tlbPatient_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbPatient.ButtonClick
        If lblPatientID.Text = "" Then Exit Sub
        If UpdatePatientInfo(False) = False Then Exit Sub
        UpdateMeasMainData(tDataMeasOne(0), False)
    End Sub

    ''' <summary>
    ''' Adds a blank child under the folder in tndTemp and starts in-place label editing on it.
    ''' bTreeAction stays True when this returns, so the other tree commands and tlbPerson refuse to
    ''' run until it is reset.
    ''' </summary>
    Private Sub scmGroupAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles scmGroupAdd.Click
        Dim trvnode As TreeNode
        Dim strFolderid() As String

        If tndTemp Is Nothing Then Exit Sub
        trvGroup.SelectedNode = tndTemp

        strFolderid = Split(tndTemp.Tag, ":")

        ' InStr with a binary compare is a case-sensitive substring test. Patient kinds such as
        ' "PersonM" fail it, and the method just releases the lock.
        If InStr(strFolderid(0), "Folder", CompareMethod.Binary) = 0 Then
            bTreeAction = False
            Exit Sub
        Else
            If bTreeAction = True Then Exit Sub
            bTreeAction = True
            nTreeAction = 1

            tndTemp.Nodes.Add("")
            tndTemp.Expand()
            For Each trvnode In tndTemp.Nodes
                ' The only untagged child is the one just added, because existing children carry
                ' "Kind:ID" tags. An unset Tag compares equal to "" in VB.
                If trvnode.Tag = "" Then
                    ' The ID -1 marks a folder that has no database row yet.
                    trvnode.Tag = "Folder:-1"
                    trvnode.ImageIndex = 0
                    trvnode.SelectedImageIndex = 0
                    trvGroup.LabelEdit = True
                    trvGroup.SelectedNode = trvnode
                    If trvGroup.LabelEdit = False Then trvGroup.LabelEdit = True
                    trvnode.BeginEdit()
                    Exit For
                End If
            Next
            ' False separates this add path from rename, which sets bRenFolder to True.
            bRenFolder = False
        End If

    End Sub


    ''' <summary>
    ''' Deletes the folder in tndTemp after several checks. A root folder (ParentID 0) is refused
    ''' with a message. The user must confirm, with an extra warning when the folder holds patients.
    ''' On success the node is removed, and the parent's icon becomes 0 if it has no children left
    ''' or 1 otherwise. Every early exit releases bTreeAction.
    ''' </summary>
    Private Sub scmGroupDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles scmGroupDel.Click
        Dim trvnode As TreeNode
        Dim nFolderid() As String
        Dim tFolderData() As tFolder
        Dim smsg As String

        If tndTemp Is Nothing Then Exit Sub
        trvGroup.SelectedNode = tndTemp

        If bTreeAction = True Then Exit Sub

        bTreeAction = True

        nTreeAction = 2

        nFolderid = Split(tndTemp.Tag, ":")

        Select Case nFolderid(0)
            Case "Folder"
                If objDB.Folder.GetData("WHERE ID = " & nFolderid(1), tFolderData, smsg) = False Then
                    MsgBox(smsg, MsgBoxStyle.Critical, rm.GetString("C4"))
                    bTreeAction = False
                    Exit Sub
                Else
                    ' If the folder lookup returns no row, tFolderData is Nothing and the root
                    ' check is skipped.
                    If Not tFolderData Is Nothing Then
                        If tFolderData(0).ParentID = 0 Then
                            MsgBox(rm.GetString("M1023"), MsgBoxStyle.Information, _
                            rm.GetString("C2"))
                            bTreeAction = False
                            Exit Sub
                        End If
                    End If
                End If

                ' A patient reader is opened only to test HasRows. It is closed on both the cancel
                ' path and the continue path before the folder row is deleted.
                If objDB.Patient.CreateRecordSet("WHERE FolderID = " & nFolderid(1), smsg) = False Then
                    MsgBox(smsg, MsgBoxStyle.Critical, rm.GetString("C4"))
                    bTreeAction = False
                    Exit Sub
                Else
                    If objDB.Patient.HasRows Then
                        If MsgBox(rm.GetString("M1040") & vbCr & _
                                        rm.GetString("M1041"), MsgBoxStyle.OKCancel + MsgBoxStyle.Question, _
                                        rm.GetString("C1")) = MsgBoxResult.Cancel Then
                            Call objDB.Patient.CloseReader("")
                            bTreeAction = False
                            Exit Sub
                        End If
                    Else
                        If MsgBox(rm.GetString("M1041"), MsgBoxStyle.OKCancel + MsgBoxStyle.Question, _
                                        rm.GetString("C1")) = MsgBoxResult.Cancel Then
                            Call objDB.Patient.CloseReader("")
                            bTreeAction = False
                            Exit Sub
                        End If
                    End If
                    Call objDB.Patient.CloseReader("")
                End If

                If objDB.Folder.DeleteRecord(nFolderid(1), smsg) = False Then
                    MsgBox(smsg, MsgBoxStyle.Critical, rm.GetString("C4"))
                    bTreeAction = False
                    Exit Sub
                End If

            Case Else
                bTreeAction = False
                Exit Sub
        End Select

        ' The parent is read before Remove, because a removed node's Parent is Nothing.
        ' GetNodeCount(True) counts all remaining descendants.
        trvnode = tndTemp.Parent
        tndTemp.Remove()
        If trvnode.GetNodeCount(True) = 0 Then
            trvnode.Collapse() : trvnode.ImageIndex = 0 : trvnode.SelectedImageIndex = 0
        Else
            trvnode.Expand() : trvnode.ImageIndex = 1 : trvnode.SelectedImageIndex = 1
        End If
        trvGroup.SelectedNode = trvnode
        tndTemp = trvnode
        bTreeAction = False
    End Sub

    ''' <summary>
    ''' Starts an in-place rename of the folder in tndTemp and sets bRenFolder to True. Every
    ''' refusal turns off LabelEdit. Unlike add and delete, a call made while bTreeAction is already
    ''' True also clears the lock.
    ''' </summary>
    Private Sub scmGroupRen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles scmGroupRen.Click
        Dim strFolderid() As String

        If tndTemp Is Nothing Then
            trvGroup.LabelEdit = False
            bTreeAction = False
            Exit Sub
        End If

        strFolderid = Split(tndTemp.Tag, ":")

        ' This check is an exact match on "Folder", whereas the add handler uses a substring test.
        If strFolderid(0) <> "Folder" Then
            trvGroup.LabelEdit = False
            bTreeAction = False
            Exit Sub
        End If

        If bTreeAction = True Then
            trvGroup.LabelEdit = False
            bTreeAction = False
            Exit Sub
        End If

        bTreeAction = True
        nTreeAction = 3

        With trvGroup
            If .SelectedNode Is Nothing Then
                bTreeAction = False
                nTreeAction = 0
                bRenFolder = False
            Else
                .SelectedNode = tndTemp
                .LabelEdit = True
                .SelectedNode.BeginEdit()
                bRenFolder = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Saves RiseTime as hour text, then ":", then minute text. Hour index 0 forces minute index 0;
    ''' any other hour fills a blank minute with index 1. If either text is empty, RiseTime is saved
    ''' as "".
    ''' </summary>
    Private Sub cmbWpHH_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbWpHH.LostFocus
        ' Error if object doesn't exist
        If IsNothing(tDataMeasOne) Then
            Exit Sub
        End If
        ' End - Error object dosen't exist
        ' Error if no selection from combo box
        If cmbWpHH.SelectedIndex = -1 Then
            Exit Sub
        End If
        ' End - Error if no selection from combo box
        If cmbWpHH.SelectedIndex = 0 Then
            cmbWpMM.SelectedIndex = 0
        Else
            If cmbWpMM.Text = "" Then cmbWpMM.SelectedIndex = 1
        End If
        Call GetMeasMainData(tDataMeasOne)
        ' And evaluates both sides, so both texts must be non-empty to form a time.
        If cmbWpHH.Text <> "" And cmbWpMM.Text <> "" Then
            tDataMeasOne(0).RiseTime = cmbWpHH.Text & ":" & cmbWpMM.Text
        Else
            tDataMeasOne(0).RiseTime = ""

        End If

        Call UpdateMeasMainData(tDataMeasOne(0), True)

    End Sub

    ''' <summary>
    ''' Minute index 0 forces the hour to index 0. A non-zero minute does not fill a blank hour, so
    ''' that case saves an empty RiseTime.
    ''' </summary>
    Private Sub cmbWpMM_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbWpMM.LostFocus
        ' Error if object doesn't exist
        If IsNothing(tDataMeasOne) Then
            Exit Sub
        End If
        ' End - Error object dosen't exist
        ' Error if no selection from combo box
        If cmbWpMM.SelectedIndex = -1 Then
            Exit Sub
        End If
        ' End - Error if no selection from combo box
        If cmbWpMM.SelectedIndex = 0 Then cmbWpHH.SelectedIndex = 0
        Call GetMeasMainData(tDataMeasOne)
        If cmbWpHH.Text <> "" And cmbWpMM.Text <> "" Then
            tDataMeasOne(0).RiseTime = cmbWpHH.Text & ":" & cmbWpMM.Text
        Else
            tDataMeasOne(0).RiseTime = ""
        End If

        Call UpdateMeasMainData(tDataMeasOne(0), True)

    End Sub

    ''' <summary>
    ''' BedTime counterpart of the hour handler for RiseTime, using the cmbSp combos and the same
    ''' index-0 and index-1 rules.
    ''' </summary>
    Private Sub cmbSpHH_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSpHH.LostFocus
        ' Error if object doesn't exist
        If IsNothing(tDataMeasOne) Then
            Exit Sub
        End If
        ' End - Error object dosen't exist
        ' Error if no selection from combo box
        If cmbSpHH.SelectedIndex = -1 Then
            Exit Sub
        End If
        ' End - Error if no selection from combo box
        If cmbSpHH.SelectedIndex = 0 Then
            cmbSpMM.SelectedIndex = 0
        Else
            If cmbSpMM.Text = "" Then cmbSpMM.SelectedIndex = 1
        End If
        Call GetMeasMainData(tDataMeasOne)
        If cmbSpHH.Text <> "" And cmbSpMM.Text <> "" Then
            tDataMeasOne(0).BedTime = cmbSpHH.Text & ":" & cmbSpMM.Text
        Else
            tDataMeasOne(0).BedTime = ""
        End If

        Call UpdateMeasMainData(tDataMeasOne(0), True)

    End Sub

    ''' <summary>
    ''' A blank hour with a chosen minute saves an empty BedTime, as in the RiseTime minute handler.
    ''' </summary>
    Private Sub cmbSpMM_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSpMM.LostFocus
        ' Error if object doesn't exist
        If IsNothing(tDataMeasOne) Then
            Exit Sub
        End If
        ' End - Error object dosen't exist
        ' Error if no selection from combo box
        If cmbSpMM.SelectedIndex = -1 Then
            Exit Sub
        End If

        If cmbSpMM.SelectedIndex = 0 Then cmbSpHH.SelectedIndex = 0
        Call GetMeasMainData(tDataMeasOne)
        If cmbSpHH.Text <> "" And cmbSpMM.Text <> "" Then
            tDataMeasOne(0).BedTime = cmbSpHH.Text & ":" & cmbSpMM.Text
        Else
            tDataMeasOne(0).BedTime = ""
        End If

        Call UpdateMeasMainData(tDataMeasOne(0), True)

    End Sub

    ''' <summary>
    ''' Stores the combo text as FirstPrs. Unlike the time handlers, it passes False to
    ''' UpdateMeasMainData.
    ''' </summary>
    Private Sub cmbFirstPrs_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFirstPrs.LostFocus
        ' Error if object doesn't exist
        If IsNothing(tDataMeasOne) Then
            Exit Sub
        End If
        ' End - Error object dosen't exist
        ' Error if no selection from combo box
        If cmbFirstPrs.SelectedIndex = -1 Then
            Exit Sub
        End If
        ' End - Error if no selection from combo box
        Call GetMeasMainData(tDataMeasOne)
        tDataMeasOne(0).FirstPrs = cmbFirstPrs.Text
        Call UpdateMeasMainData(tDataMeasOne(0), False)
        Exit Sub
    End Sub

    '######################################################
    ' Revision of changing cuffsize - START
    '######################################################
    Private Sub cmbCuf_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCuf.LostFocus
        ' Error if object doesn't exist
        If IsNothing(tDataMeasOne) Then
            Exit Sub
        End If
        ' End - Error object dosen't exist
        ' Error if no selection from combo box
        If cmbCuf.SelectedIndex = -1 Then
            Exit Sub
        End If
        ' End - Error if no selection from combo box
        Call GetMeasMainData(tDataMeasOne)
        ' CuffSize takes the displayed text of the selected item, not its index.
        tDataMeasOne(0).CuffSize = cmbCuf.Text
        Call UpdateMeasMainData(tDataMeasOne(0), False)
    End Sub
    '######################################################
    ' Revision of changing cuffsize - END
    '######################################################

    Private Sub cmbDisp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDisp.LostFocus
        ' Error if object doesn't exist
        If IsNothing(tDataMeasOne) Then
            Exit Sub
        End If
        ' End - Error object dosen't exist
        ' Error if no selection from combo box
        If cmbDisp.SelectedIndex = -1 Then
            Exit Sub
        End If
        ' End - Error if no selection from combo box
        Call GetMeasMainData(tDataMeasOne)
        ' Only the exact, case-sensitive text "OFF" gives False; any other selected text gives
        ' True.
        tDataMeasOne(0).DispMode = IIf(cmbDisp.Text = "OFF", False, True)
        Call UpdateMeasMainData(tDataMeasOne(0), False)
    End Sub

    ''' <summary>
    ''' Same True/False rule as the display setting, applied to BuzzerMode.
    ''' </summary>
    Private Sub cmbBuzzer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBuzzer.LostFocus
        ' Error if object doesn't exist
        If IsNothing(tDataMeasOne) Then
            Exit Sub
        End If
        ' End - Error object dosen't exist
        ' Error if no selection from combo box
        If cmbBuzzer.SelectedIndex = -1 Then
            Exit Sub
        End If
        ' End - Error if no selection from combo box
        Call GetMeasMainData(tDataMeasOne)
        tDataMeasOne(0).BuzzerMode = IIf(cmbBuzzer.Text = "OFF", False, True)
        Call UpdateMeasMainData(tDataMeasOne(0), False)
    End Sub

    ''' <summary>
    ''' Enables or disables the recorder inputs according to the exact model name shown. The first
    ''' two names enable everything except first pressure and buzzer. The third enables only buzzer
    ''' and mode. The fourth disables all six inputs. Any unlisted name, including an empty one,
    ''' enables all six. Nothing is saved here.
    ''' </summary>
    Private Sub cmbMeasMach_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMeasMach.SelectedIndexChanged
        ' Disable fields
        Select Case cmbMeasMach.Text
            Case "TM-2431", "TM-2430"
                txtRecorderID.Enabled = True
                cmbFirstPrs.Enabled = False
                cmbCuf.Enabled = True
                cmbDisp.Enabled = True
                cmbBuzzer.Enabled = False
                cmbMeasMode.Enabled = True
            Case "UA-767PC"
                txtRecorderID.Enabled = False
                cmbFirstPrs.Enabled = False
                cmbCuf.Enabled = False
                cmbDisp.Enabled = False
                cmbBuzzer.Enabled = True
                cmbMeasMode.Enabled = True
            Case "UB-511USB"
                txtRecorderID.Enabled = False
                cmbFirstPrs.Enabled = False
                cmbCuf.Enabled = False
                cmbDisp.Enabled = False
                cmbBuzzer.Enabled = False
                cmbMeasMode.Enabled = False
            Case Else
                txtRecorderID.Enabled = True
                cmbFirstPrs.Enabled = True
                cmbCuf.Enabled = True
                cmbDisp.Enabled = True
                cmbBuzzer.Enabled = True
                cmbMeasMode.Enabled = True

        End Select
        ' End Disable fields
    End Sub

    ''' <summary>
    ''' Saves on every focus loss, even if the text is unchanged or empty.
    ''' </summary>
    Private Sub txtRecorderID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRecorderID.LostFocus
        ' Error if object doesn't exist
        If IsNothing(tDataMeasOne) Then
            Exit Sub
        End If
        ' End - Error object dosen't exist

        Call GetMeasMainData(tDataMeasOne)
        tDataMeasOne(0).RecorderID = txtRecorderID.Text.Trim
        Call UpdateMeasMainData(tDataMeasOne(0), False)

    End Sub

    Private Sub cmbID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbID.SelectedIndexChanged
        ' cmbID and cmbMeasMode mirror each other by index. The echo assignment stops because a
        ' ComboBox raises SelectedIndexChanged only when the index actually changes.
        Me.cmbMeasMode.SelectedIndex = Me.cmbID.SelectedIndex
    End Sub

    Private Sub cmbMeasMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMeasMode.SelectedIndexChanged
        Me.cmbID.SelectedIndex = Me.cmbMeasMode.SelectedIndex
        If IsNothing(tDataP) Then
            Exit Sub
        End If

        ' Saves the mode to the patient record on every index change while tDataP is loaded.
        tDataP(0).MeasMode = IIf(cmbID.Text = "", 0, cmbID.Text)
        UpdatePatientData(tDataP(0), False, False)
    End Sub

    Private Sub cmbSex_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSex.LostFocus

        If IsNothing(tDataP) Then
            Exit Sub
        End If

        ' This single-case Select acts as an equality test. An unchanged sex selection exits
        ' without saving.
        Select Case tDataP(0).Sex
            Case cmbSex.SelectedIndex
                Exit Sub
        End Select

        tDataP(0).Sex = cmbSex.SelectedIndex
        UpdatePatientData(tDataP(0), False, True)

        ' Set Tree Node icon for both female or male
        Dim tndTrv As TreeNode
        ' The patient's tree node is located by ID so its icon and tag kind follow the new sex.
        ' Sex 0 maps to image 2 with "PersonN", 1 to image 3 with "PersonM", and 2 to image 4 with
        ' "PersonF". Any other index leaves the node unchanged, and the "Kind:ID" form is kept for
        ' the handlers that split it.
        SearchTreeNodeByPatientID(trvGroup.Nodes(0), lblPatientID.Text, tndTrv)
        If Not tndTrv Is Nothing Then
            With tndTrv
                Select Case tDataP(0).Sex
                    Case 0
                        .ImageIndex = 2
                        .SelectedImageIndex = 2
                        .Tag = "PersonN:" & lblPatientID.Text
                    Case 1
                        .ImageIndex = 3
                        .SelectedImageIndex = 3
                        .Tag = "PersonM:" & lblPatientID.Text
                    Case 2
                        .ImageIndex = 4
                        .SelectedImageIndex = 4
                        .Tag = "PersonF:" & lblPatientID.Text
                End Select
            End With
        End If
        ' End - Set Tree Node icon for both female or male
    End Sub

    Private Sub txtKarte_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKarte.LostFocus
        If IsNothing(tDataP) Then
            Exit Sub
        End If

        ' A blank Karte refocuses the box and exits without saving, so tDataP(0) keeps its
        ' previous value.
        If txtKarte.Text.TrimEnd = "" Then
            MsgBox(rm.GetString("M1053"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
            txtKarte.Focus()
            Exit Sub
        End If
        Dim sKarte As String = tDataP(0).KarteNO
        tDataP(0).KarteNO = txtKarte.Text.Trim

        ' If the save fails, the old Karte is restored in tDataP(0), but the text box keeps what
        ' the user typed.
        If UpdatePatientData(tDataP(0), True, True) = False Then tDataP(0).KarteNO = sKarte
        Exit Sub
    End Sub

End Class
