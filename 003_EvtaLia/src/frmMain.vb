''' <summary>
''' Main MDI parent window that runs startup, login-driven menu enabling, opening of child windows
''' and confirmed shutdown. A timer armed in the constructor runs the startup once after the form is
''' shown: it reads the user-mode setting, shows the login dialog in multi-user mode, then trims
''' menus by Authority and opens the quick-command window. Child windows are tracked in shared
''' fields such as fmQuickCommand, fmDspPatient and fmRcvData, and the QuickCommad functions let
''' only one data-handling window be open at a time. Closing is gated by bFinish, which WndProc and
''' the exit menu set and the Closing handler reads.
''' </summary>
Public Class frmMain

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナにより必要です。
        InitializeComponent()

        ' Arming the timer here defers the database and login work in tmrFirst_Tick until the form
        ' has loaded and the message loop is running.
        tmrFirst.Enabled = True

        ' The exit item's draw and measure handlers have no Handles clause, so they are attached
        ' by hand and both paint the item with icoExit.
        AddHandler mnuItem15.DrawItem, AddressOf mnuItem15_DrawItem
        AddHandler mnuItem15.MeasureItem, AddressOf mnuItem15_MeasureItem
    End Sub

    '------------ 定数・変数宣言 --------------


    '=====================================================================================
    '   機能： フォームクローズ時に、終了処理が完全終了かキャンセルかを判定するフラグ
    '=====================================================================================
    Private bFinish As Boolean

    ''' <summary>
    ''' Loaded once at construction from the icon folder under the startup path, then reused on
    ''' every repaint of the exit menu item.
    ''' </summary>
    Private icoExit As New Icon(System.Windows.Forms.Application.StartupPath & "\icon\exit.ico")


    '=====================================================================================
    '   機能： 終了確認の処理
    '=====================================================================================
    Protected Overrides Sub WndProc(ByRef m As Message)

        Dim hwnd As IntPtr
        ' Only a close request sets bFinish; the message is always passed on to the base class
        ' afterwards.
        Select Case m.Msg
            'フォームを閉じる指示を受けたとき（×ボタンをクリック）
            Case &H112
                hwnd = m.WParam
                ' WParam holds the system command; the close command (title-bar X, Alt+F4) asks
                ' for confirmation, and Cancel leaves bFinish False so frmMain_Closing cancels the
                ' close that follows.
                If hwnd.ToInt32 = &HF060 Then
                    ' Style 33 is OKCancel plus the question icon, so the result is either OK or
                    ' Cancel.
                    If MsgBox(rm.GetString("M1065"), 33, rm.GetString("C1")) = MsgBoxResult.Cancel Then
                        bFinish = False
                    Else
                        bFinish = True
                    End If
                End If

                'フォームを閉じるとき
            Case &H16
                ' When Windows itself ends the session, shutdown is allowed without asking.
                bFinish = True
            Case &H10

        End Select
        ' Calling the base after setting bFinish matters, because the base handling of the close
        ' command is what starts the Closing event that reads the flag.
        MyBase.WndProc(m)

    End Sub

    '=====================================================================================
    '   機能： フォームロード時の初期処理
    '=====================================================================================
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '初期メッセージの表示
        Me.Cursor = Cursors.WaitCursor

        'コマンドボタン・メニュー項目のToolTipText（マウスポインタコメント）定義
        tlbButton4.ToolTipText = rm.GetString("L2010")
        ' Tooltip text comes from the resource manager rm, so it follows the language loaded at
        ' startup.
        tlbButton6.ToolTipText = rm.GetString("L2043")
        tlbButton7.ToolTipText = rm.GetString("L2016")
        tlbButton8.ToolTipText = rm.GetString("L2017")
        tlbButton9.ToolTipText = rm.GetString("L2045")
        tlbButton15.ToolTipText = rm.GetString("L2059")

        ' For any language other than "ja", button 20 and menu item 25 are hidden as well as
        ' disabled.
        If sLang <> "ja" Then
            tlbButton20.Enabled = False : tlbButton20.Visible = False
            mnuItem25.Enabled = False : mnuItem25.Visible = False
        Else
            tlbButton20.ToolTipText = rm.GetString("L2195")
        End If

        '初期状態では測定データのエクスポートは不可
        mnuItem11.Enabled = False
        ' Import, export, database optimisation and the two account menus start disabled; the
        ' startup tick then sets items by Authority.
        mnuItem12.Enabled = False
        mnuItem13.Enabled = False
        mnuItem32.Enabled = False
        mnuItem33.Enabled = False


        '測定データのエクスポートは不可
        tlbButton20.Enabled = False
        ' These two stay disabled even for "ja", where they are only given a tooltip above.
        mnuItem25.Enabled = False


    End Sub

    '=====================================================================================
    '   機能： フォームの終了時処理
    '=====================================================================================
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        '終了処理はフォームクローズイベントで行う
        '　理由：マルチユーザモードの時、排他制御処理を終了処理で行っているため、ログイン処理に移行できない

        '終了確認をしたときの処理
        If bFinish = False Then
            ' Any close that did not pass the confirmation (bFinish False) is cancelled here;
            ' database shutdown happens in frmMain_Closed, which runs only when the close is not
            ' cancelled.
            e.Cancel = True
        End If

    End Sub


    '=====================================================================================
    '   機能： フォームの終了時処理
    '=====================================================================================
    Private Sub frmMain_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        'データベースのクローズ
        objDB.CloseDB()

        'アプリケーションの終了
        System.Windows.Forms.Application.Exit()

    End Sub

    '=====================================================================================
    '   機能： フォームサイズ変更時の処理
    '=====================================================================================
    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ' Nothing is moved while the quick-command window is absent or hidden.
        If fmQuickCommand Is Nothing Then
            'クイックコマンドウィンドウを開いていない時
            Exit Sub
        ElseIf fmQuickCommand.Visible = False Then
            'クイックコマンドウィンドウを表示していない時
            Exit Sub
        End If

        'クイックコマンドウィンドウを常に中央に表示する
        fmQuickCommand.Left = (fmMain.Width / 2) - (fmQuickCommand.Size.Width / 2)
        ' Example: main 1000x800, toolbar 40, status bar 20, quick window 400x300 gives Left
        ' 1000/2-400/2 = 300 and Top 400-40-20-150 = 190; the sizes are read from the shared
        ' fmMain, not Me.
        fmQuickCommand.Top = (fmMain.Height / 2) - tlbMain.Height - staBarMain.Height - (fmQuickCommand.Size.Height / 2)

    End Sub

    '=====================================================================================
    '   機能： 起動メッセージ表示後の処理
    '=====================================================================================
    Private Sub tmrFirst_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrFirst.Tick

        ' bSingleMode stays False when the user-mode table has no rows, which leads to multi-user
        ' mode and the login dialog.
        Dim bSingleMode As Boolean
        Dim bLogin As Boolean
        Dim sErrMsg As String

        '起動メッセージタイマー停止とカーソル処理
        tmrFirst.Enabled = False
        ' Stopping the timer first makes this startup run once only.
        Me.Cursor = Cursors.WaitCursor

        'マルチユーザモードの設定の取得
        If objDB.UserMode.CreateRecordSet("", sErrMsg) = True Then
            ' Each row overwrites bSingleMode, so with several rows the last one read decides the
            ' mode.
            If objDB.UserMode.HasRows = True Then
                Do While objDB.UserMode.Read
                    bSingleMode = objDB.UserMode.SingleUserMode
                Loop
            End If

            ' The reader is closed before LoginUser opens its own record set.
            objDB.UserMode.CloseReader()

        Else

            MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))

            ' On a read failure the login dialog, menu trimming and quick command are all skipped
            ' and only the cursor is reset.
            GoTo ExitPath
        End If

        '現在ログインしているユーザがいるかどうかを調べる
        If objDB.LoginUser.CreateRecordSet("", sErrMsg) = True Then
            ' bLogin only records whether any login rows exist; it does not decide whether the
            ' dialog is shown.
            bLogin = objDB.LoginUser.HasRows
        Else

            MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))

            GoTo ExitPath
        End If
        ' Reached only after a successful query; the GoTo above bypasses this close.
        objDB.LoginUser.CloseReader()

        'ログインしていればログインフォームを表示しない
        bMultiMode = (bSingleMode = False)
        ' The cursor is reset before the modal login so the dialog is not shown with the wait
        ' cursor.
        Me.Cursor = Cursors.Default

        ' ShowDialog blocks until the login form closes, so Authority below holds whatever value
        ' that form leaves.
        If bSingleMode = False Then
            fmLogin = New frmLogin
            fmLogin.ShowDialog()
        End If

        'ログインできた時点で、各メニューを使えるようにする
        Select Case Authority

            ' Cases are checked from the top, so an Administrator also satisfies the Manager test
            ' but only this branch runs; it changes only mnuItem33, enabled just in multi-user
            ' mode.
            Case Is >= PropertyAuthority.Administrator
                mnuItem33.Enabled = CBool(IIf(bMultiMode = True, True, False))
            ' Managers keep the data menus but lose both account-management items.
            Case Is >= PropertyAuthority.Manager
                mnuItem32.Enabled = False
                mnuItem33.Enabled = False
            ' Below Manager every data-changing and settings item is disabled; the handlers also
            ' check Authority themselves.
            Case Else
                mnuItem11.Enabled = False
                mnuItem12.Enabled = False
                mnuItem13.Enabled = False
                mnuItem21.Enabled = False
                mnuItem23.Enabled = False
                mnuItem24.Enabled = False
                mnuItem32.Enabled = False
                mnuItem33.Enabled = False
                mnuItem34.Enabled = False
                mnuItem35.Enabled = False

        End Select

        'クイックコマンドを表示する
        QuickCommad()

' Both error paths land here, so the wait cursor from frmMain_Load is always cleared.
ExitPath:
        Me.Cursor = Cursors.Default

    End Sub

    '=====================================================================================
    '   機能： ツールバーのクリック
    '=====================================================================================
    Private Sub tlbMain_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbMain.ButtonClick
        ' The index counts every toolbar button including separators, so adding or reordering
        ' buttons shifts these case numbers.
        Dim nButioon As Integer

        'ボタンの取得
        nButioon = tlbMain.Buttons.IndexOf(e.Button)

        ' Cases 3, 5 and 6 reach functions that check Authority themselves; case 4 and the quick
        ' command have no rights check.
        Select Case nButioon
            Case 1
                'クイックコマンドの表示
                QuickCommad()
            Case 3
                '患者情報入力画面の表示
                QuickCommad1()
            Case 4
                '患者データ画面の表示
                QuickCommad2()
            Case 5
                '測定器からデータ受信の表示
                QuickCommad3()
            Case 6
                '測定器へデータ送信の表示
                QuickCommad4()
            Case 9
                '施設情報設定の表示
                mnuItem31_Click(sender, e)
            Case 14
                '改ざん検知機能の表示
                mnuItem25_Click(sender, e)
        End Select
    End Sub

    '=====================================================================================
    '   機能： メニューのクリック
    '=====================================================================================
    Private Sub mnuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem21.Click
        ' Repeats the rights check because the menu item may still be enabled.
        If Authority < PropertyAuthority.Manager Then
            Exit Sub
        End If

        '患者情報入力画面の表示
        QuickCommad1()

    End Sub

    '=====================================================================================
    '   機能： メニューのクリック
    '=====================================================================================
    Private Sub mnuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem22.Click

        '患者データ画面の表示
        QuickCommad2()
    End Sub

    '=====================================================================================
    '   機能： メニューのクリック
    '=====================================================================================
    Private Sub mnuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem23.Click
        ' Same Manager check as the patient entry menu, guarding the receive window.
        If Authority < PropertyAuthority.Manager Then
            Exit Sub
        End If
        '測定器からデータ受信の表示
        QuickCommad3()
    End Sub

    '=====================================================================================
    '   機能： メニューのクリック
    '=====================================================================================
    Private Sub mnuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem24.Click
        ' Same Manager check, guarding the send window.
        If Authority < PropertyAuthority.Manager Then
            Exit Sub
        End If
        '測定器へデータ送信の表示
        QuickCommad4()
    End Sub

    '=====================================================================================
    '   機能： メニューのクリック
    '=====================================================================================
    Private Sub mnuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem31.Click

        'すでに施設情報設定ウィンドウが開かれている時
        If Not fmHospital Is Nothing Then

            ' If the shared reference is already set, the existing window gets focus instead of a
            ' second instance being opened.
            fmHospital.Focus()
            Exit Sub

        End If

        '施設情報設定ウィンドウの表示
        fmHospital = New frmHospital
        fmHospital.MdiParent = Me
        fmHospital.Show()
        fmHospital.WindowState = FormWindowState.Normal

    End Sub

    '=====================================================================================
    '   機能： メニューのクリック
    '=====================================================================================
    Private Sub mnuItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem32.Click

        'すでに管理者ログインウィンドウが開かれている時
        If Not fmChgMode Is Nothing Then

            fmChgMode.Focus()
            Exit Sub

        End If

        '管理者権限がない時
        If Authority < PropertyAuthority.Manager Then Exit Sub

        '管理者ログインウィンドウの表示
        fmChgMode = New frmChgMode
        ' Children set to MdiParent Me are shown inside the main window and are laid out by the
        ' Window menu commands.
        fmChgMode.MdiParent = Me
        fmChgMode.Show()
        fmChgMode.WindowState = FormWindowState.Normal

    End Sub

    '=====================================================================================
    '   機能： メニューのクリック
    '=====================================================================================
    Private Sub mnuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem33.Click

        ' A fresh read of the mode is made here instead of trusting bMultiMode alone.
        Dim bSingleMode As Boolean
        Dim sErrMsg As String

        'すでに利用者設定ウィンドウが開かれている時
        If Not fmEntryAccount Is Nothing Then

            fmEntryAccount.Focus()
            Exit Sub

        End If

        '管理者権限がない時
        If Authority < PropertyAuthority.Manager Then Exit Sub

        'シングルモードの場合表示を許可しない
        If bMultiMode = False Then

            ' Account setup is refused in single-user mode, judged by the bMultiMode flag set at
            ' startup.
            MsgBox(rm.GetString("M1032"), MsgBoxStyle.Information, rm.GetString("C5"))
            Exit Sub

        End If

        'マルチユーザモードの設定の取得
        If objDB.UserMode.CreateRecordSet("", sErrMsg) = True Then

            ' Only the first row is read here, whereas the startup tick keeps the last row; with
            ' no row bSingleMode stays False and the window opens.
            If objDB.UserMode.Read = True Then

                bSingleMode = objDB.UserMode.SingleUserMode

            End If

            objDB.UserMode.CloseReader()

        Else

            MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Sub

        End If

        '利用者設定ウィンドウの表示
        If bSingleMode = False Then

            ' Opened only if the stored mode is still multi-user at the moment of the click.
            fmEntryAccount = New frmEntryAccount
            fmEntryAccount.MdiParent = Me
            fmEntryAccount.Show()
            fmEntryAccount.WindowState = FormWindowState.Normal

        End If

    End Sub

    Private Sub mnuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem34.Click

        'すでにウィンドウが開かれている時
        If Not fmGraphStdVal Is Nothing Then

            fmGraphStdVal.Focus()
            Exit Sub

        End If

        '管理者権限がない時
        If Authority < PropertyAuthority.Manager Then Exit Sub

        'ウィンドウの表示
        fmGraphStdVal = New frmGraphStdVal
        ' Same single-instance and Manager-rights pattern as the other settings windows.
        fmGraphStdVal.MdiParent = Me
        fmGraphStdVal.Show()
        fmGraphStdVal.WindowState = FormWindowState.Normal

    End Sub


    ''' <summary>
    ''' Same single-instance and Manager-rights pattern, for the maintenance measurement-mode
    ''' window.
    ''' </summary>
    Private Sub mnuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem35.Click
        'すでにウィンドウが開かれている時
        If Not fmMenteMeasMode Is Nothing Then

            fmMenteMeasMode.Focus()
            Exit Sub

        End If

        '管理者権限がない時
        If Authority < PropertyAuthority.Manager Then Exit Sub

        'ウィンドウの表示
        fmMenteMeasMode = New frmMenteMeasMode
        fmMenteMeasMode.MdiParent = Me
        fmMenteMeasMode.Show()
        fmMenteMeasMode.WindowState = FormWindowState.Normal

    End Sub

    ''' <summary>
    ''' The language window has no rights check, so any logged-in user can open it.
    ''' </summary>
    Private Sub mnuItem36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem36.Click
        'すでにウィンドウが開かれている時
        If Not fmSelLang Is Nothing Then

            fmSelLang.Focus()
            Exit Sub

        End If

        'ウィンドウの表示
        fmSelLang = New frmSelLang
        fmSelLang.MdiParent = Me
        fmSelLang.Show()
        fmSelLang.WindowState = FormWindowState.Normal

    End Sub

    '=====================================================================================
    '   機能： ウィンドウメニューのクリック
    '=====================================================================================
    Private Sub mnuItem51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem51.Click

        '重ねて表示
        MyBase.LayoutMdi(MdiLayout.Cascade)

    End Sub

    '=====================================================================================
    '   機能： ウィンドウメニューのクリック
    '=====================================================================================
    Private Sub mnuItem52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem52.Click

        '縦に並べて表示
        MyBase.LayoutMdi(MdiLayout.TileHorizontal)

    End Sub

    '=====================================================================================
    '   機能： ウィンドウメニューのクリック
    '=====================================================================================
    Private Sub mnuItem53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem53.Click

        '横に並べて表示
        MyBase.LayoutMdi(MdiLayout.TileVertical)

    End Sub

    '=====================================================================================
    '   機能： ウィンドウメニューのクリック
    '=====================================================================================
    Private Sub mnuItem54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem54.Click
        ' Children are matched by their Name property, so a renamed form class would no longer be
        ' excluded.
        Dim i As Long

        ' Every MDI child except the patient data and quick-command windows is minimised.
        For i = 0 To MdiChildren.Length - 1
            'クイックコマンドウィンドウを閉じない
            If MdiChildren(i).Name <> "frmDspPatient" _
                And MdiChildren(i).Name <> "frmQuickCommand" Then

                'すべての入力フォームを最小化する
                MdiChildren(i).WindowState = FormWindowState.Minimized
            End If

        Next i


    End Sub

    '=====================================================================================
    '   機能： ウィンドウメニューのクリック
    '=====================================================================================
    Private Sub mnuItem55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'アイコンを整列して表示
        MyBase.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    '=====================================================================================
    '   機能： クイックコマンドの表示
    '   戻り： 成功または失敗
    '=====================================================================================
    Friend Function QuickCommad() As Boolean

        ' The result is True only when a new quick-command window is created; closing an open one
        ' or being blocked returns False.
        QuickCommad = False
        ' Blocked while patient entry, patient data or send data is open; VB's And evaluates all
        ' three tests.
        If fmEntryPatient Is Nothing _
            And fmDspPatient Is Nothing _
            And fmSndData Is Nothing Then

            ' Acts as a toggle: an open quick-command window is disposed and the field cleared, so
            ' the next call creates a new one.
            If Not fmQuickCommand Is Nothing Then
                'クイックコマンドの削除
                fmQuickCommand.Dispose()
                fmQuickCommand = Nothing
            Else

                'クイックコマンドの表示
                fmQuickCommand = New frmQuickCommand
                fmQuickCommand.MdiParent = Me
                fmQuickCommand.Show()

                'MDI親画面のRefresh
                fmMain.Refresh()

                ' Set only after Show, so a failure while creating the window leaves the result
                ' False.
                QuickCommad = True

            End If

        End If

    End Function

    '=====================================================================================
    '   機能： 患者情報入力画面の表示
    '   戻り： 成功または失敗
    '=====================================================================================
    Friend Function QuickCommad1() As Boolean

        ' Each of QuickCommad1 to 4 returns True only when it opened its window.
        QuickCommad1 = False

        '管理者権限がないときは表示しない
        If Authority < PropertyAuthority.Manager Then Exit Function

        ' All four data windows must be closed, so at most one of them is open at a time; the
        ' quick-command window is closed to make room.
        If fmEntryPatient Is Nothing _
            And fmDspPatient Is Nothing _
            And fmSndData Is Nothing _
            And fmRcvData Is Nothing Then

            'クイックコマンドを閉じる
            If Not fmQuickCommand Is Nothing Then fmQuickCommand.Close()

            '患者情報入力画面の表示
            fmEntryPatient = New frmEntryPatient
            fmEntryPatient.MdiParent = Me
            fmEntryPatient.Show()

            QuickCommad1 = True

        End If

    End Function

    '=====================================================================================
    '   機能： 患者データ画面の表示
    '   戻り： 成功または失敗
    '=====================================================================================
    Friend Function QuickCommad2() As Boolean

        ' Unlike the entry, receive and send functions, this one has no Authority check.
        QuickCommad2 = False

        If fmEntryPatient Is Nothing _
            And fmDspPatient Is Nothing _
            And fmSndData Is Nothing _
            And fmRcvData Is Nothing Then

            'クイックコマンドを閉じる
            If Not fmQuickCommand Is Nothing Then fmQuickCommand.Close()

            '患者データ画面の表示
            fmDspPatient = New frmDspPatient
            fmDspPatient.MdiParent = Me
            fmDspPatient.Show()
            ' ExpandTree is called after Show, once the window is displayed.
            fmDspPatient.ExpandTree()

            QuickCommad2 = True

        End If

    End Function

    '=====================================================================================
    '   機能： 測定器からデータ受信の表示
    '   戻り： 成功または失敗
    '=====================================================================================
    Friend Function QuickCommad3() As Boolean

        ' Same Manager check and one-data-window rule as QuickCommad1.
        QuickCommad3 = False

        '管理者権限がないときは表示しない
        If Authority < PropertyAuthority.Manager Then Exit Function

        If fmEntryPatient Is Nothing _
            And fmDspPatient Is Nothing _
            And fmSndData Is Nothing _
            And fmRcvData Is Nothing Then

            'クイックコマンドを閉じる
            If Not fmQuickCommand Is Nothing Then fmQuickCommand.Close()

            '測定器からデータ受信画面の表示
            fmRcvData = New frmRcvData
            fmRcvData.MdiParent = Me
            fmRcvData.Show()
            QuickCommad3 = True

        End If

    End Function

    '=====================================================================================
    '   機能： 測定器へデータ送信の表示
    '   戻り： 成功または失敗
    '=====================================================================================
    Friend Function QuickCommad4() As Boolean

        ' Same Manager check and one-data-window rule as QuickCommad1.
        QuickCommad4 = False

        '管理者権限がないときは表示しない
        If Authority < PropertyAuthority.Manager Then Exit Function

        If fmEntryPatient Is Nothing _
            And fmDspPatient Is Nothing _
            And fmSndData Is Nothing _
            And fmRcvData Is Nothing Then

            'クイックコマンドを閉じる
            If Not fmQuickCommand Is Nothing Then fmQuickCommand.Close()

            '測定器へデータ送信画面の表示
            fmSndData = New frmSndData
            fmSndData.MdiParent = Me
            fmSndData.Show()
            ' The send window stays registered in fmSndData, which then blocks QuickCommad1 to 4
            ' and the quick-command toggle.
            QuickCommad4 = True

        End If

    End Function

    ''' <summary>
    ''' Reuses an open import window by focusing it, otherwise creates one.
    ''' </summary>
    Private Sub mnuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem11.Click

        ' Is Nothing already yields a Boolean; comparing it with True does not change the result.
        If fmImport Is Nothing = True Then

            fmImport = New frmImport
            fmImport.MdiParent = Me
            fmImport.Show()
            fmImport.WindowState = FormWindowState.Normal
        Else
            fmImport.Focus()
        End If

    End Sub

    Private Sub mnuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem12.Click

        If fmSearchAndExport Is Nothing = True Then

            fmSearchAndExport = New frmSearchAndExport
            fmSearchAndExport.MdiParent = Me
            ' SetExportMode is set before Show so the window starts in export mode.
            fmSearchAndExport.SetExportMode = True
            fmSearchAndExport.Show()
            fmSearchAndExport.WindowState = FormWindowState.Normal
        Else
            fmSearchAndExport.Focus()
        End If

    End Sub

    Private Sub mnuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem13.Click

        ' The data folder sits under the all-users application-data folder, so it does not depend
        ' on the logged-in Windows user.
        Dim sDataDirPath As String

        'コンパクト、デフラグ機能
        sDataDirPath = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\TORTAZO\EvtaLia\database"

        '圧縮・デフラグの確認
        If MsgBox(rm.GetString("M1097"), 33, rm.GetString("C1")) = MsgBoxResult.Cancel Then
            ' Cancel leaves the database open and the program running.
            Exit Sub
        End If

        'カーソル設定
        Me.Cursor = Cursors.WaitCursor

        Dim sErrMsg As String

        'データベースのクローズ
        If objDB.CloseDB(sErrMsg) Then

            'オブジェクトのクロース
            objDB.Dispose()
            ' The connection is released first so the optimiser can work on the file; after the
            ' command is launched, End stops this process at once, without raising Closing or
            ' Closed.
            objDB = Nothing

            'メインプロセスのパスの取得
            Dim main_path As String
            ' The path is lowercased because Replace is case-sensitive by default, so
            ' "evtalia.exe" matches however the path is cased. Example: "C:\App\EvtaLia.exe" gives
            ' main_path "c:\app\" and the command "c:\app\optimizemdb.exe", which must sit beside
            ' the main program. sgCmd itself is overwritten. The argument joins main_path, the
            ' database file path and a third field with "::" inside one quoted string.
            main_path = sgCmd.ToLower
            ' Stripping the program name leaves the folder with its trailing backslash.
            main_path = Replace(main_path, "evtalia.exe", "")

            'コマンドラインの作成
            sgCmd = Replace(sgCmd.ToLower, "evtalia.exe", "optimizemdb.exe")

            'コマンドの実行
            Call Process.Start(sgCmd, """" & main_path & "::" & sDataDirPath & "\DrPro3Access2003.mdb::DB_PASSWORD_PLACEHOLDER""")

            End

        Else
            'カーソル設定
            Me.Cursor = Cursors.Default

            'エラーメッセージの表示
            MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))

        End If

    End Sub

    '=====================================================================================
    '   機能： 除外フォルダに所属する患者情報を削除します
    '=====================================================================================
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click

        ' Only folders flagged Exempt are fetched.
        Dim sErrMsg As String = ""
        Dim rFolder() As ControlDB.clsFolder.tFolder

        If objDB.Folder.GetData("WHERE Exempt = True", rFolder, sErrMsg) = False Then
            MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Sub
        End If

        'フォルダに所属する患者情報レコードの削除
        If objDB.ExecuteFreeSQL("DELETE FROM Patient WHERE FolderID = " & rFolder(0).ID, sErrMsg) = False Then
            ' Only the first exempt folder returned is used for the delete; its ID is joined into
            ' the SQL text as a number.
            MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Sub
        End If


        '患者データ一覧表示されていれば情報を削除
        If Not fmDspPatient Is Nothing Then
            ' Refreshes the patient tree for that folder so deleted patients disappear from an
            ' open list.
            Call fmDspPatient.RefreshTrvGroup(CStr(rFolder(0).ID), True)
        End If

    End Sub

    '=====================================================================================
    '   機能： メニューのクリック
    '=====================================================================================
    Private Sub mnuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem15.Click
        '終了処理
        If MsgBox(rm.GetString("M1065"), 33, rm.GetString("C1")) = MsgBoxResult.OK Then
            ' bFinish is set before Close, so frmMain_Closing lets the close through without
            ' asking a second time.
            bFinish = True
            ' Closing via the shared fmMain raises the same Closing and Closed events as the
            ' title-bar button.
            fmMain.Close()
        End If

    End Sub

    '=====================================================================================
    '   機能： 終了メニューの大きさ（アイコン 16×16 + 文字列）
    '=====================================================================================
    Private Sub mnuItem15_MeasureItem(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs)

        ' Measured with the system menu font, the same font DrawItem uses, so the measured size
        ' matches the drawn text.
        Dim sz As SizeF = e.Graphics.MeasureString(mnuItem15.Text, SystemInformation.MenuFont)

        ' Width is the 16-pixel icon, an 8-pixel gap and the text; text 60 pixels wide gives 84.
        e.ItemWidth = 16 + 8 + CInt(sz.Width)
        ' Height is at least the icon height plus 4; text 13 high gives max(16,13)+4 = 20.
        e.ItemHeight = Math.Max(16, CInt(sz.Height)) + 4

    End Sub

    '=====================================================================================
    '   機能： 終了メニューの描画（icoExit と文字列）
    '=====================================================================================
    Private Sub mnuItem15_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)

        ' HotkeyPrefix.Show draws the ampersand-marked access key as an underline instead of
        ' printing the ampersand.
        Dim sf As New StringFormat
        Dim br As Brush

        sf.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.Show
        sf.LineAlignment = StringAlignment.Center

        ' Selection is tested first, so a highlighted item uses highlight text even when it is
        ' disabled.
        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            br = SystemBrushes.HighlightText
        ElseIf mnuItem15.Enabled = False Then
            br = SystemBrushes.GrayText
        Else
            br = SystemBrushes.MenuText
        End If

        ' The background is drawn first so the icon and text paint over the selection colour.
        e.DrawBackground()
        ' The icon sits 2 pixels in and is centred vertically; a 20-pixel row gives (20-16)\2 = 2
        ' pixels from the top.
        e.Graphics.DrawIcon(icoExit, New Rectangle(e.Bounds.Left + 2, e.Bounds.Top + (e.Bounds.Height - 16) \ 2, 16, 16))
        ' Text starts 24 pixels in, matching the 16+8 reserved in MeasureItem, and is centred
        ' vertically by the StringFormat.
        e.Graphics.DrawString(mnuItem15.Text, SystemInformation.MenuFont, br, _
                              New RectangleF(e.Bounds.Left + 24, e.Bounds.Top, e.Bounds.Width - 24, e.Bounds.Height), sf)

    End Sub

    ''' <summary>
    ''' Returns True when there are no MDI children or the only children are formExcept itself, and
    ''' False as soon as any other child is found.
    ''' </summary>
    Public Function HasChildWindow(ByVal formExcept As Form) As [Boolean]
        ' With no children open the answer is True.
        If MdiChildren.Length = 0 Then
            Return True
        End If
        For i As Integer = 0 To MdiChildren.Length - 1
            Dim frmChild As Form = MdiChildren(i)
            ' Reference comparison: with formExcept Nothing, any open child returns False; with
            ' children A and formExcept the result is False when A is reached.
            If frmChild IsNot formExcept Then
                Return False
            End If
        Next
        Return True
    End Function

    Private Sub mnuItem61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem61.Click
        ' is_acrobat becomes True only when the first executable is not found and the second one
        ' is.
        Dim is_acrobat As Boolean
        Dim dl As String
        Dim ret As Long
        Dim pdf As String

        ' An empty result from GetFullPath is treated as not found, which triggers the fallback
        ' lookup and then the message.
        dl = GetFullPath("AcroRd32.exe")
        If dl = "" Then
            ' Reached only when the first lookup returned an empty path.
            dl = GetFullPath("Acrobat.exe")
            If dl = "" Then
                MsgBox(rm.GetString("M1101"), MsgBoxStyle.Information, rm.GetString("C5"))
                Exit Sub
            End If
            ' The flag picks which executable name is added to dl in the Shell command below.
            is_acrobat = True
        End If

        ' Dir with vbDirectory checks that the found path exists on disk before launching.
        If Dir(dl, vbDirectory) = "" Then
            MsgBox(rm.GetString("M1101"), MsgBoxStyle.Information, rm.GetString("C5"))
            Exit Sub
        End If

        ' French, Spanish and Russian share the English manual; any other language leaves pdf
        ' unset.
        Select Case sLang
            Case "ja" : pdf = ".\manual\1WMPD4001729_TM-9504.pdf"
            Case "en" : pdf = ".\manual\1WMPD4001541A_TM9502.pdf"
            Case "fr" : pdf = ".\manual\1WMPD4001541A_TM9502.pdf"
            Case "es" : pdf = ".\manual\1WMPD4001541A_TM9502.pdf"
            Case "zh" : pdf = ".\manual\1WMPD4001893_TM9502.pdf"
            Case "ru" : pdf = ".\manual\1WMPD4001541A_TM9502.pdf"
        End Select
        ' Dir returns just the file name, or an empty string when the file is missing, so the path
        ' is rebuilt with the manual folder below; the relative path depends on the current
        ' directory.
        pdf = Dir(pdf)
        If pdf = "" Then Exit Sub

        ' Shell opens in a normal focused window and waits up to 3000 ms for the viewer.
        ret = Shell(dl & IIf(is_acrobat, "Acrobat.exe", "AcroRd32.exe") & " .\manual\" & pdf, 1, True, 3000)
    End Sub

    Private Sub mnuItem62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem62.Click
        Dim frmv As New frmVersion
        frmv.Show()
    End Sub

    Private Sub mnuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem25.Click
        ' Works only with the patient data window open and its history grid visible.
        If IsNothing(fmDspPatient) = True Then
            MsgBox(rm.GetString("M1106"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
            Exit Sub
        End If
        If fmDspPatient.vasHistory.Visible = False Then
            MsgBox(rm.GetString("M1106"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
            Exit Sub
        End If

        ' isM2431 is set when a checked row's column 1 text differs from the one model value
        ' compared, and it brings up an extra confirmation.
        Dim nRowloop As Integer
        Dim isM2431 As Boolean
        Dim nData As Integer = 0
        Dim nCount As Long
        Dim sConditions As String
        Dim sErrMsg As String
        Dim sDataID() As String
        Dim rMeasSub() As ControlDB.clsMeasSub.tMeasSub
        With fmDspPatient.vasHistory.ActiveSheet
            ' Column 4 holds the check state, column 6 the data ID and column 1 the model text;
            ' ReDim Preserve grows sDataID by one for each checked row.
            For nRowloop = 0 To .RowCount - 1
                If CBool(.GetValue(nRowloop, 4)) = True Then
                    ReDim Preserve sDataID(nData)
                    sDataID(nData) = .GetText(nRowloop, 6)
                    nData = nData + 1
                    If .GetText(nRowloop, 1) <> "TM-2431" Then
                        isM2431 = True
                    End If
                End If
            Next nRowloop
        End With

        ' sDataID stays Nothing when no row is checked.
        If sDataID Is Nothing = True Then
            MsgBox(rm.GetString("M1106"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
            Exit Sub
        End If

        '測定器ごとに違う点について
        If isM2431 = True Then
            ' OK continues; Cancel stops before any database query.
            If MsgBox(rm.GetString("M1107"), MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation, rm.GetString("C2")) _
                = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If

        sErrMsg = ""
        sConditions = ""
        ' One condition text built from all checked IDs serves both queries below.
        sConditions = MakeConditionForSub(sDataID)

        'チェックしたデータに除外フラグが立っていないかチェック
        If objDB.MeasSub.GetData(sConditions & " AND Exclude = False", rMeasSub, nCount, sErrMsg) = False Then
            MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Sub
        End If
        ' If every selected record is flagged Exclude, nothing is eligible and processing stops.
        If nCount < 1 Then
            MsgBox(rm.GetString("M1111"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
            Exit Sub
        End If

        '改ざんチェック用電子署名対象データの取得
        If objDB.MeasSub.GetData(sConditions & " ORDER BY ID", rMeasSub, nCount, sErrMsg) = False Then
            MsgBox(sErrMsg, MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Sub
        End If

        ' The hour span is taken between the first and last records ordered by ID; first at 10:00
        ' and last at 08:00 next day gives 22, which is under 24 and asks for confirmation.
        If nCount < 1 Then
            Exit Sub
        End If
        '期間が24時間を切っている場合はダイアログを表示
        If DateDiff(DateInterval.Hour, rMeasSub(LBound(rMeasSub)).MeasDateTime _
            , rMeasSub(UBound(rMeasSub)).MeasDateTime) < 24 Then
            If MsgBox(rm.GetString("M1108"), MsgBoxStyle.OkCancel _
            + MsgBoxStyle.Exclamation, rm.GetString("C2")) = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If

        ' A new window receives the patient and IDs before Show; an open one gets the new values
        ' and ReDraw so it reflects the current selection.
        If IsNothing(fmAppInsurance) = True Then
            fmAppInsurance = New frmAppInsurance
            With fmAppInsurance
                .MdiParent = Me
                .SetPatientID = fmDspPatient.lblPatientID.Text
                .SetDataID = sDataID
                .Show()
                .WindowState = FormWindowState.Normal
            End With
        Else
            With fmAppInsurance
                .SetPatientID = fmDspPatient.lblPatientID.Text
                .SetDataID = sDataID
                .ReDraw()
                .Focus()
            End With
        End If

    End Sub

End Class
