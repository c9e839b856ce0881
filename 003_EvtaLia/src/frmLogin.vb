Public Class frmLogin

    ' ログインが済んだか（済まないまま閉じられたらアプリケーションを終了する）
    Private bLogin As Boolean

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' On a first run (no UserMode row, or no account to log in with) the setup wizard
    ''' frmSetModeAccount opens before the login. If it leaves single-user mode, no login is asked
    ''' and Authority and LoginName keep their defaults. If it leaves no account, the program ends.
    ''' </summary>
    Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim bHasMode As Boolean
        Dim bSingleMode As Boolean
        Dim bHasUser As Boolean

        lblFix1.Text = rm.GetString("L2100")     'アカウント名
        lblFix2.Text = rm.GetString("L2101")     'パスワード

        If GetModeAndUser(bHasMode, bSingleMode, bHasUser) = False Then
            Me.Close()
            Exit Sub
        End If

        If bHasMode And bHasUser Then Exit Sub

        '初回起動：利用モードとアカウントの設定
        fmSetModeAccount = New frmSetModeAccount
        fmSetModeAccount.ShowDialog()

        If GetModeAndUser(bHasMode, bSingleMode, bHasUser) = False Then
            Me.Close()
        ElseIf bHasMode And bSingleMode Then
            'シングルユーザモードではログインしない
            bMultiMode = False
            bLogin = True
            Me.Close()
        ElseIf bHasMode = False Or bHasUser = False Then
            Me.Close()
        End If

    End Sub

    Private Sub frmLogin_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        fmLogin = Nothing

        'ログインせずに閉じられた時はアプリケーションを終了する
        If bLogin = False Then
            objDB.CloseDB()
            End
        End If

    End Sub

    ''' <summary>
    ''' The name is matched without regard to case, as Jet compares text, and the password after
    ''' trimming, as clsLoginUser stores it. Hidden accounts can log in too.
    ''' </summary>
    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click

        Dim sErrMsg As String
        Dim bFind As Boolean
        Dim sName As String
        Dim sPassword As String
        Dim nAuthority As Integer

        If txtAccunt.Text.Trim = "" Then
            MsgBox(rm.GetString("M1004"), MsgBoxStyle.Information, rm.GetString("C2"))
            txtAccunt.Focus()
            Exit Sub
        End If
        If txtPassword.Text = "" Then
            MsgBox(rm.GetString("M1016"), MsgBoxStyle.Information, rm.GetString("C2"))
            txtPassword.Focus()
            Exit Sub
        End If

        If objDB.LoginUser.CreateRecordSet("", sErrMsg) = False Then
            MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Sub
        End If
        Do While objDB.LoginUser.Read
            If String.Compare(objDB.LoginUser.UserName.Trim, txtAccunt.Text.Trim, True) = 0 Then
                bFind = True
                sName = objDB.LoginUser.UserName
                sPassword = objDB.LoginUser.UserPassword
                nAuthority = objDB.LoginUser.Authority
                Exit Do
            End If
        Loop
        objDB.LoginUser.CloseReader()

        '登録されていないアカウント
        If bFind = False Then
            MsgBox(rm.GetString("M1054"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
            txtAccunt.Focus()
            Exit Sub
        End If

        'パスワードが一致しない
        If sPassword <> txtPassword.Text.Trim Then
            MsgBox(rm.GetString("M1017"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
            txtPassword.Text = ""
            txtPassword.Focus()
            Exit Sub
        End If

        LoginName = sName
        Authority = nAuthority
        bLogin = True
        Me.Close()

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    '=====================================================================================
    '   機能： 利用モードの有無・シングルユーザモードか・アカウントの有無を取得
    '   戻り： 成功または失敗
    '=====================================================================================
    Private Function GetModeAndUser(ByRef bHasMode As Boolean, ByRef bSingleMode As Boolean, ByRef bHasUser As Boolean) As Boolean

        Dim sErrMsg As String

        bHasMode = False
        bSingleMode = False

        If objDB.UserMode.CreateRecordSet("", sErrMsg) = False Then
            MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
            Return False
        End If
        ' frmMain.tmrFirst_Tick と同じく最後の行を使う
        Do While objDB.UserMode.Read
            bHasMode = True
            bSingleMode = objDB.UserMode.SingleUserMode
        Loop
        objDB.UserMode.CloseReader()

        If objDB.LoginUser.CreateRecordSet("", sErrMsg) = False Then
            MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
            Return False
        End If
        bHasUser = objDB.LoginUser.HasRows
        objDB.LoginUser.CloseReader()

        Return True

    End Function

End Class
