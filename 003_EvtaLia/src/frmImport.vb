' Imports data files for a patient chosen in a group tree and logs the results in a memo list. On
' load the tree is filled with folders and members, and its first node is selected. When the tree
' is in use, the import button first checks that a member node is selected and stores its ID. It
' then calls clsFileIO.ImportsFile and lists each imported entry with a new/total count. The
' checkbox shows or hides the tree and shifts the layout to match.
Imports ADODB

Public Class frmImport
    Inherits System.Windows.Forms.Form

    Dim objImport As New clsFileIO
    ''' <summary>
    ''' Set only by ChkSelectPatient. When the tree is unchecked, the previous value is passed to
    ''' the import unchanged.
    ''' </summary>
    Dim _PatientID As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmImport_Load(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles MyBase.Load

        lstMemo.Items.Clear()
        SetTrvGroupFolder(trvGroup, imgLstTree)
        SetTrvGroupMembar(trvGroup, imgLstTree)
        trvGroup.ExpandAll()
        ' Assumes the tree has at least one node after it is filled.
        trvGroup.SelectedNode = trvGroup.Nodes(0)
        chkUseTree.Checked = True

        If Not chkUseTree.Checked Then
            trvGroup.Visible = False
        End If
    End Sub

    Private Sub frmImport_Closed(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Clears the shared form reference once this form closes.
        fmImport = Nothing
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles btnImport.Click
        Dim bRet As Boolean

        If chkUseTree.Checked Then
            If Not ChkSelectPatient() Then
                Exit Sub
            End If
        End If

        lstMemo.Items.Add(Now.ToString(ChgDateFormatNo(sLang, sArea) & " HH:mm:ss"))

        Dim i As Integer, iDataNum As Integer, iExistNum As Integer
        Dim sTmp As String, sImpDT() As String, sImpDTT() As String, sImpKND() As String

        bRet = objImport.ImportsFile(_PatientID, iDataNum, iExistNum, sImpDT, sImpDTT, sImpKND)

        If Not bRet Then
            lstMemo.Items.Add(rm.GetString("L2070"))
        Else
            Select Case iDataNum
                Case 0
                    lstMemo.Items.Add(rm.GetString("L2009"))
                Case Is >= 1
                    With lstMemo
                        ' sImpDTT and sImpKND are read in step with sImpDT. When sImpDTT is
                        ' Nothing, only the sImpDT value is listed.
                        For i = 0 To UBound(sImpDT)
                            sTmp = sImpDT(i)
                            If Not sImpDTT Is Nothing Then
                                sTmp = sImpDT(i) & ":" & sImpDTT(i) & ":" & sImpKND(i)
                            End If
                            .Items.Add(sTmp)
                        Next
                    End With

                    If Not fmDspPatient Is Nothing Then fmDspPatient.RefreshTrvGroup("", True)
                    ' For example, 5 records read with 2 already existing shows "3/5" followed by
                    ' the L2072 text.
                    If iDataNum >= 0 Then lstMemo.Items.Add(Format(iDataNum - iExistNum, "") & "/" & Format(iDataNum, "") & rm.GetString("L2072"))
            End Select
        End If
    End Sub

    Private Sub chkUseTree_CheckedChanged(ByVal sender As System.Object, _
                                          ByVal e As System.EventArgs) Handles chkUseTree.CheckedChanged
        trvGroup.Visible = chkUseTree.Checked
        ' With a tree Width of 150 at Left 10, x is 160 when the tree is shown and -160 when it is
        ' hidden. The form grows or shrinks by that amount, and the other controls move right or
        ' left by it.
        Dim x As Integer = CInt(IIf(chkUseTree.Checked, trvGroup.Width + trvGroup.Left, -(trvGroup.Width + trvGroup.Left)))

        Me.Width += x
        Me.Left -= x
        lstMemo.Left += x
        chkUseTree.Left += x
        btnImport.Left += x
        btnClose.Left += x

    End Sub

    Private Function ChkSelectPatient() As Boolean
        ChkSelectPatient = False
        Dim SelectNode As TreeNode = trvGroup.SelectedNode
        If IsNothing(SelectNode) Then
            MsgBox(rm.GetString("M1025"), MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, rm.GetString("C2"))
            Exit Function
        End If

        ' Node tags have the form "kind:ID". Folder tags are rejected below, so element 1 of a
        ' member tag holds the patient ID.
        Dim tmpStr() As String = Split(SelectNode.Tag, ":")
        If Not IsNothing(tmpStr) Then
            If tmpStr(0) = "Folder" Then
                MsgBox(rm.GetString("M1102"), MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, rm.GetString("C2"))
                Exit Function
            End If
        End If

        _PatientID = tmpStr(1)

        ChkSelectPatient = True
    End Function

End Class
