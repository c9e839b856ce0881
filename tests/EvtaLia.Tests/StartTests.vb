Public Class StartTests

    <Fact> Public Sub MainOpensTheMainWindowWithItsQuickCommandPanel()
        SingleUserInstall()
        Run(Sub()
                Assert.True(EvtaLia.modMain.fmMain.Visible)
                Assert.True(EvtaLia.modMain.fmQuickCommand.MdiParent Is EvtaLia.modMain.fmMain)
                Assert.False(EvtaLia.modMain.bMultiMode)
                Assert.Equal("Ver 3.02.04".Replace("Ver ", ""), EvtaLia.modMain.ReadIni(EvtaLia.modMain._LocalIniPath, "AppInfo", "Version"))
            End Sub)
    End Sub

End Class
