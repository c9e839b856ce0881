''' <summary>
''' Runs a setup wizard that stores the user mode (single or multi-user) and, for multi-user,
''' creates or updates a login account. The mode and account panels sit in the same place and only
''' one is shown at a time. The two picture boxes show progress: the current-step icon marks the
''' active step and the check icon marks a finished one. Each save goes through the shared objDB
''' object, which inserts a row when none exists and updates it otherwise. btnExit unlocks only
''' after a save succeeds.
''' </summary>
Public Class frmSetModeAccount

    Public Sub New()
        MyBase.New()

        '這個呼叫是設計工具所需要的。
        InitializeComponent()

        '在 InitializeComponent() 呼叫之後加入任何初始設定。
        Me.picCheck1.Image = Nothing
        Me.picCheck2.Image = Nothing

    End Sub

    Private Sub frmEntryAccount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor
        ' The account panel is moved onto the mode panel's position so the two steps swap in place
        ' rather than appearing side by side.
        Me.pnlAccount.Top = Me.pnlMode.Top
        Me.pnlAccount.Left = Me.pnlMode.Left
        Me.pnlAccount.Visible = False
        Me.picCheck1.Image = icoCurrent.ToBitmap
        ' Setting this fires rdBtnSingle_CheckedChanged, which hides the second step's indicators
        ' and enables Entry, so the form opens ready for a single-user save.
        Me.rdBtnSingle.Checked = True
        Me.btnPrev.Enabled = False
        Me.btnExit.Enabled = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmEntryAccount_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        ' Clearing the shared reference lets the next caller create a fresh instance instead of
        ' reusing a closed form.
        fmSetModeAccount = Nothing
    End Sub

    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click

        ' Returns to the mode step and resets step 2's indicator, while Entry stays off until Next
        ' is pressed again.
        Me.btnPrev.Enabled = False
        Me.btnNext.Enabled = True
        Me.btnEntry.Enabled = False

        Me.picCheck1.Image = icoCurrent.ToBitmap
        Me.picCheck2.Image = Nothing

        Me.pnlAccount.Visible = False
        Me.pnlMode.Visible = True
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click

        Dim blnHasRecord As Boolean
        Dim strSql As String

        ' Next stores False as the mode flag, the same value EntryMode writes when single is not
        ' checked, before moving to the account step. If the lookup fails, the panels stay as they
        ' are.
        If Not objDB.UserMode.CreateRecordSet("", strSql) Then Exit Sub
        blnHasRecord = objDB.UserMode.HasRows
        objDB.UserMode.CloseReader("")
        ' A table with a row gets updated and an empty one gets its first row, so there is only
        ' ever one mode record.
        If blnHasRecord Then
            objDB.UserMode.UpdateRecord(False, strSql)
        Else
            objDB.UserMode.InsertRecord(False, strSql)
        End If
        objDB.UserMode.CloseReader("")
        Me.picCheck1.Image = icoCheck.ToBitmap
        Me.picCheck2.Image = icoCurrent.ToBitmap

        Me.btnNext.Enabled = False
        Me.btnPrev.Enabled = True
        Me.pnlMode.Visible = False
        Me.pnlAccount.Visible = True
        Me.btnEntry.Enabled = True

    End Sub

    Private Sub btnEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEntry.Click

        '保持一個登入狀態
        If Me.pnlMode.Visible Then

            If Not Me.rdBtnSingle.Checked And Not Me.rdBtnMulti.Checked Then
                MsgBox(rm.GetString("M1009"), MsgBoxStyle.Information, rm.GetString("C2"))
                Exit Sub
            Else
                ' After a single-user save the wizard is complete, so Exit unlocks. pnlAccount is
                ' still hidden, so the account block below is skipped.
                If Not EntryMode() Then Exit Sub
                If Me.rdBtnSingle.Checked Then Me.btnExit.Enabled = True
                Me.picCheck1.Image = icoCheck.ToBitmap()
            End If
        End If
        If Me.pnlAccount.Visible Then

            ' The checks run in order and stop at the first failure. A password mismatch also
            ' clears both boxes so they are typed again.
            If Me.txtAccunt.Text.TrimEnd = "" Then
                MsgBox(rm.GetString("M1004"), MsgBoxStyle.Information, rm.GetString("C2"))
                Exit Sub
            End If
            If Me.txtPassword1.Text = "" Then
                MsgBox(rm.GetString("M1016"), MsgBoxStyle.Information, rm.GetString("C2"))
                Exit Sub
            End If
            If Me.txtPassword2.Text = "" Then
                MsgBox(rm.GetString("M1015"), MsgBoxStyle.Information, rm.GetString("C2"))
                Exit Sub
            End If
            If Me.txtPassword1.Text <> Me.txtPassword2.Text Then
                MsgBox(rm.GetString("M1017"), MsgBoxStyle.Information, rm.GetString("C2"))
                Me.txtPassword1.Text = ""
                Me.txtPassword2.Text = ""
                Exit Sub
            End If
            ' Fields are cleared only on success, so a failed save leaves the typed values on
            ' screen for another try.
            If EntryAccount() Then
                Me.txtAccunt.Text = ""
                Me.txtPassword1.Text = ""
                Me.txtPassword2.Text = ""
                Me.picCheck2.Image = icoCheck.ToBitmap()
                Me.btnExit.Enabled = True
            End If
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub rdBtnSingle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdBtnSingle.CheckedChanged

        Me.lblProgress2.Visible = False
        Me.picCheck2.Visible = False
        ' Single mode has no account step, so Next is disabled and Entry saves directly.
        Me.btnNext.Enabled = False
        Me.btnEntry.Enabled = True
    End Sub

    Private Sub rdBtnMulti_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdBtnMulti.CheckedChanged

        ' Multi mode must go through Next to reach the account step, so Entry is disabled here.
        Me.lblProgress2.Visible = True
        Me.picCheck2.Visible = True
        Me.btnNext.Enabled = True
        Me.btnEntry.Enabled = False
    End Sub

    Private Function EntryAccount() As Boolean

        Dim blnExitUser As Boolean
        Dim strSql As String, strInput As String

        EntryAccount = False

        ' Quotes in the name are doubled before it is placed in the WHERE clause. On failure,
        ' strSql holds the text shown to the user.
        If Not objDB.LoginUser.CreateRecordSet("WHERE UserName = '" & Me.txtAccunt.Text.Trim.Replace("'", "''") & "'", strSql) Then
            MsgBox(strSql, MsgBoxStyle.Critical, rm.GetString("C3"))
            Exit Function
        End If

        ' If no level button is checked, strInput stays Nothing, and CInt turns that into 0 for
        ' the insert.
        If Me.rdBtn1.Checked Then strInput = "10"
        If Me.rdBtn2.Checked Then strInput = "20"
        If Me.rdBtn3.Checked Then strInput = "30"

        ' blnExitUser is True when Read finds no row for the name, which sends the code down the
        ' insert path.
        blnExitUser = Not objDB.LoginUser.Read("")
        objDB.LoginUser.CloseReader("")

        If blnExitUser Then
            If Not objDB.LoginUser.InsertRecord(Me.txtAccunt.Text.Trim, Me.txtPassword1.Text, CInt(strInput), "") Then
                MsgBox(strSql, MsgBoxStyle.Critical, rm.GetString("C3"))
                Exit Function
            End If
        Else
            ' An existing name needs confirmation before it is overwritten. Answering No skips the
            ' update but still returns True.
            If MsgBox(rm.GetString("M1011") & vbCrLf & rm.GetString("M1012"), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, rm.GetString("C1")) = MsgBoxResult.Yes Then
                objDB.LoginUser.UpdateRecord(Me.txtAccunt.Text.Trim, Me.txtPassword1.Text, strInput, "", "", "", "")
            End If
        End If

        ' Only a failed lookup or insert returns False, which keeps the typed entries on screen.
        EntryAccount = True
    End Function


    Private Function EntryMode() As Boolean

        Dim blnHasRecord As Boolean
        Dim strSql As String

        EntryMode = False

        ' Passes True for single and False otherwise, and returns False only when the lookup
        ' fails.
        If Not objDB.UserMode.CreateRecordSet("", strSql) Then Exit Function
        blnHasRecord = objDB.UserMode.HasRows
        objDB.UserMode.CloseReader("")
        If blnHasRecord Then
            objDB.UserMode.UpdateRecord(Me.rdBtnSingle.Checked, strSql)
        Else
            objDB.UserMode.InsertRecord(Me.rdBtnSingle.Checked, strSql)
        End If
        objDB.UserMode.CloseReader("")
        EntryMode = True

    End Function

End Class
