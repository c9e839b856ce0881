''' <summary>
''' Two xUnit tests start the program through Run, passing the assertions to make once it is up and,
''' in the second test, a LogIn driver that acts for the user at the dialogs before the main window.
''' The second test covers a first-run multi-user setup followed by a fresh login, then restores the
''' shared modMain values.
''' </summary>
Public Class StartTests

    <Fact> Public Sub MainOpensTheMainWindowWithItsQuickCommandPanel()
        SingleUserInstall()
        Run(Sub()
                Assert.True(EvtaLia.modMain.fmMain.Visible)
                Assert.True(EvtaLia.modMain.fmQuickCommand.MdiParent Is EvtaLia.modMain.fmMain)
                Assert.False(EvtaLia.modMain.bMultiMode)
                ' Stripping the prefix leaves "3.02.04", the value the local ini must hold under
                ' AppInfo/Version.
                Assert.Equal("Ver 3.02.04".Replace("Ver ", ""), EvtaLia.modMain.ReadIni(EvtaLia.modMain._LocalIniPath, "AppInfo", "Version"))
                ' a second start while this one runs is refused
                Dim bSecond As Boolean
                Dim th As New Threading.Thread(Sub() bSecond = EvtaLia.modMain.PrevInstance())
                th.Start()
                ' Join makes the check of bSecond wait until the other thread has set it.
                th.Join()
                Assert.True(bSecond)
            End Sub)
    End Sub

    <Fact> Public Sub FirstRunMakesAMultiUserAccountWhoseLoginTakesOnlyItsPasswordAndGetsItsAuthority()
        FreshInstall()
        Try
            Run(Sub()
                    Assert.True(EvtaLia.modMain.bMultiMode)
                    Assert.Equal("viewer", EvtaLia.modMain.LoginName)
                End Sub, LogIn("viewer", "pw"))
            EvtaLia.modMain.Authority = 30      ' as a new process starts
            Run(Sub()
                    Assert.Equal(Msg("M1017"), Shown.Single())
                    ' Authority was set to 30 above, so reading 10 shows that the login replaced
                    ' it with the viewer's level.
                    Assert.Equal(10, EvtaLia.modMain.Authority)
                    Assert.False(EvtaLia.modMain.fmMain.mnuItem21.Enabled)
                    Assert.True(EvtaLia.modMain.fmMain.mnuItem22.Enabled)
                End Sub, LogIn("viewer", "wrong", "pw"))
        Finally
            ' Finally puts the module-wide values back even when an assertion above fails.
            EvtaLia.modMain.Authority = 30
            EvtaLia.modMain.LoginName = EvtaLia.modMain.ADMIN
        End Try
    End Sub

    ''' <summary>
    ''' The user at the dialogs before the main window, one step a tick: the first-run wizard (multi-user mode, then a
    ''' viewer account with password pw) and the login, with each password in turn. Ready once the main window is.
    ''' </summary>
    Private Function LogIn(sName As String, ParamArray sPasswords() As String) As Func(Of Boolean)
        Dim n As Integer = 0
        Dim busy As Boolean = False
        Return Function()
                   ' A tick that arrives while the clicks below are still running returns at once,
                   ' so one step never starts twice.
                   If busy Then Return False
                   busy = True
                   Dim w As EvtaLia.frmSetModeAccount = EvtaLia.modMain.fmSetModeAccount
                   Dim l As EvtaLia.frmLogin = EvtaLia.modMain.fmLogin
                   If w IsNot Nothing AndAlso w.Visible Then
                       w.rdBtnMulti.Checked = True
                       w.btnNext.PerformClick()
                       w.txtAccunt.Text = sName
                       w.txtPassword1.Text = "pw"
                       w.txtPassword2.Text = "pw"
                       w.rdBtn1.Checked = True
                       w.btnEntry.PerformClick()
                       w.btnExit.PerformClick()
                   ElseIf l IsNot Nothing AndAlso l.Visible AndAlso n < sPasswords.Length Then
                       l.txtAccunt.Text = sName
                       l.txtPassword.Text = sPasswords(n)
                       n += 1
                       l.btnLogin.PerformClick()
                   End If
                   busy = False
                   ' The quick command panel opens as a child of the main window, so its
                   ' visibility tells Run the dialogs are done.
                   Return EvtaLia.modMain.fmQuickCommand IsNot Nothing AndAlso EvtaLia.modMain.fmQuickCommand.Visible
               End Function
    End Function

End Class
