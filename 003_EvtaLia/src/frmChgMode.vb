' Shows and changes whether objDB.UserMode is in single-user or multi-user mode. Loading reads the
' stored mode into two radio buttons, and the entry button writes the chosen mode back and sets a
' main-form menu item to match.
Option Strict Off
Option Explicit On
Public Class frmChgMode
	Inherits System.Windows.Forms.Form
	
	
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' WM_SYSCOMMAND with SC_CLOSE: returning early on Cancel swallows the message, so the form
        ' stays open.
        If m.Msg = &H112 And m.WParam.ToInt32() = &HF060 Then
            If MsgBox(rm.GetString("M1033"), MsgBoxStyle.Question + MsgBoxStyle.OkCancel, rm.GetString("C1")) = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If
        MyBase.WndProc(m)
    End Sub
    Private Sub frmChgMode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SingUserMode As Boolean
        Dim strMsg As String

        Me.Cursor = Cursors.WaitCursor

        ' On failure the radio buttons keep their designer state, but the authority check below
        ' still runs.
        If objDB.UserMode.CreateRecordSet("", strMsg) = False Then
            MsgBox(strMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
            GoTo Proc_End
        End If

        If objDB.UserMode.Read("") = True Then
            SingUserMode = objDB.UserMode.SingleUserMode

            rdBtnSingle.Checked = SingUserMode
            rdBtnMulti.Checked = Not SingUserMode

        End If
        objDB.UserMode.CloseReader("")

Proc_End:
        ' For example, Authority 29 disables saving and 30 leaves it enabled.
        If Authority < 30 Then
            btnEntry.Enabled = False
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmChgMode_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Clears the shared reference so it no longer points to this closed form.
        fmChgMode = Nothing
    End Sub

    Private Sub btnExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnEntry_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnEntry.Click
        Dim strMsg As String

        If MsgBox(rm.GetString("M1048"), MsgBoxStyle.YesNo + MsgBoxStyle.Question, rm.GetString("C1")) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' On failure the menu item is left unchanged and no success message appears.
        If objDB.UserMode.UpdateRecord(rdBtnSingle.Checked, strMsg) = False Then
            MsgBox(strMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
            GoTo Proc_End
        End If

        ' mnuItem33 is disabled while single-user mode is stored.
        If rdBtnSingle.Checked = True Then
            fmMain.mnuItem33.Enabled = False
        Else
            fmMain.mnuItem33.Enabled = True
        End If
        MsgBox(rm.GetString("M1038"), MsgBoxStyle.Information, rm.GetString("C1"))

Proc_End:
    End Sub
End Class
