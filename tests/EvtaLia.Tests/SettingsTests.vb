' The settings and help jobs of the main window, each through its menu item and the form's own handlers.
Imports EvtaLia.modMain

Public Class SettingsTests

    Private Const AppPaths As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\AcroRd32.exe"
    ''' <summary>
    ''' Readers() joins this with "AcroRd32.exe" to match command lines, so the trailing "/" is
    ''' needed for the path to line up.
    ''' </summary>
    Private Shared ReadOnly ReaderDir As String = Application.StartupPath & "/"     ' the stand-in reader is built beside the tests

    ''' <summary>
    ''' xUnit builds a new instance for every test, so this resets Authority before each Fact.
    ''' </summary>
    Public Sub New()
        ' Each test starts the program as a new process does: a login of an earlier test leaves Authority behind.
        Authority = PropertyAuthority.Administrator
    End Sub

    ''' <summary>
    ''' Runs once, before the first test of the class, so the variable is already set when any test
    ''' reaches the registry.
    ''' </summary>
    Shared Sub New()
        ' The machine registry of this test run (Mono keeps it in files), beside the program's data: Help > Manual looks
        ' the reader up there.
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", IO.Path.GetDirectoryName(DataDir) & "/registry")
    End Sub

    ''' <summary>A first start whose setup chose multi-user mode with these accounts ("name", authority, ...).</summary>
    Private Shared Sub MultiUserInstall(ParamArray accounts() As Object)
        ' Starts from the single-user data, then rewrites it directly through ControlDB before the
        ' program is run.
        SingleUserInstall()
        Dim db As New ControlDB.clsControlDB(IO.Path.GetTempPath())
        db.SetMDBFile(DataDir & "/database/DrPro3Access2003.mdb")
        db.OpenDB(gsPassword, "")
        ' Rewrites the user-mode record before the accounts are added.
        db.UserMode.UpdateRecord(False, "")
        ' The arguments come in name, authority pairs, hence Step 2; the count must be even.
        For i = 0 To accounts.Length - 1 Step 2
            ' Every account gets the password "pw", which LoggedIn types.
            db.LoginUser.InsertRecord(CStr(accounts(i)), "pw", CInt(accounts(i + 1)), "")
        Next
        ' Closed here so the program opens the file itself when Run starts it.
        db.CloseDB()
    End Sub

    ''' <summary>Waits for the main window as Run does, logging in as this user when the login window asks.</summary>
    Private Shared Function LoggedIn(sName As String) As Func(Of Boolean)
        ' Polled repeatedly; returns False while it is still answering the login window and True
        ' once the quick-command window is visible.
        Return Function()
                   ' Only answers the login window when no first-run wizard form exists, so it
                   ' never types into the login while setup is still running.
                   If fmSetModeAccount Is Nothing AndAlso fmLogin IsNot Nothing AndAlso fmLogin.Visible Then
                       fmLogin.txtAccunt.Text = sName
                       fmLogin.txtPassword.Text = "pw"
                       fmLogin.btnLogin.PerformClick()
                       Return False
                   End If
                   Return fmQuickCommand IsNot Nothing AndAlso fmQuickCommand.Visible
               End Function
    End Function

    ''' <summary>
    ''' GetData can leave t as Nothing when the table is empty; the If turns that into an empty
    ''' array so that Single and Select still work.
    ''' </summary>
    Private Shared Function HospitalRows() As ControlDB.clsHospital.tHospital()
        Dim t() As ControlDB.clsHospital.tHospital = Nothing
        objDB.Hospital.GetData(t, 0, "")
        Return If(t, {})
    End Function

    <Fact> Public Sub HospitalInfoIsInsertedThenUpdatedInOneRow()
        SingleUserInstall()
        Run(Sub()
                fmMain.mnuItem31.PerformClick()
                fmHospital.txtHospitalName.Text = "City Clinic"
                fmHospital.txtPhone.Text = "0123-456"
                ' The first Entry inserts the hospital row.
                fmHospital.btnEntry.PerformClick()
                Assert.Equal("City Clinic", HospitalRows().Single().CompanyName)
                fmHospital.txtHospitalName.Text = "North Clinic"
                ' The second Entry updates that row: Single and the one-element assert prove that
                ' no second row was added, and the phone typed earlier is kept.
                fmHospital.btnEntry.PerformClick()
                Assert.Equal({"North Clinic|0123-456"}, HospitalRows().Select(Function(h) h.CompanyName & "|" & h.Phone))
                Assert.Equal({Msg("M1048"), Msg("M1048")}, Shown)
            End Sub)
    End Sub

    ''' <summary>
    ''' An account with authority 10 can still open the window, but its Entry button is disabled.
    ''' </summary>
    <Fact> Public Sub HospitalInfoIsReadOnlyBelowAuthority20()
        MultiUserInstall("viewer", 10)
        Run(Sub()
                fmMain.mnuItem31.PerformClick()
                Assert.True(fmHospital.Visible)
                Assert.False(fmHospital.btnEntry.Enabled)
            End Sub, LoggedIn("viewer"))
    End Sub

    Private Shared Function Accounts() As String()
        Dim t() As ControlDB.clsLoginUser.tLoginUser = Nothing
        ' Ordered by ID, so accounts appear in the order they were inserted, as "name:authority".
        objDB.LoginUser.GetData("ORDER BY ID", t, 0, "")
        Return t.Select(Function(u) u.UserName & ":" & u.Authority).ToArray()
    End Function

    <Fact> Public Sub AdministratorListsInsertsUpdatesAndDeletesAccounts()
        MultiUserInstall("admin", 30)
        Run(Sub()
                fmMain.mnuItem33.PerformClick()
                Dim f = fmEntryAccount
                Assert.Equal("admin", f.vasAccount.ActiveSheet.GetText(0, 0))
                f.txtAccunt.Text = "nurse" : f.txtPassword1.Text = "np" : f.txtPassword2.Text = "np"
                f.rdBtn1.Checked = True
                f.btnInsert.PerformClick()
                Assert.Equal({"admin:30", "nurse:20"}, Accounts())
                Assert.Equal("nurse", f.vasAccount.ActiveSheet.GetText(1, 0))
                Assert.Equal(f.rdBtn1.Text, f.vasAccount.ActiveSheet.GetText(1, 2))
                ' The grid masks the password; clicking the row still fills in the stored one for the update.
                Assert.Equal("**********", f.vasAccount.ActiveSheet.GetText(1, 1))
                f.txtPassword1.Text = "" : f.txtPassword2.Text = ""
                ClickCell(f.vasAccount, 1, 0)
                f.rdBtn2.Checked = True
                f.btnUpdate.PerformClick()
                Assert.Equal({"admin:30", "nurse:10"}, Accounts())
                Dim t() As ControlDB.clsLoginUser.tLoginUser = Nothing
                objDB.LoginUser.GetData("WHERE UserName = 'nurse'", t, 0, "")
                Assert.Equal("np", t(0).UserPassword)
                Assert.Equal(f.rdBtn2.Text, f.vasAccount.ActiveSheet.GetText(1, 2))
                f.btnDelete.PerformClick()
                Assert.Equal({"admin:30"}, Accounts())
                ' After the delete, the grid's second row is blank.
                Assert.Equal("", f.vasAccount.ActiveSheet.GetText(1, 0))
                Assert.Empty(Shown)
            End Sub, LoggedIn("admin"))
    End Sub

    <Fact> Public Sub AccountEntryRefusesTheAdministratorNameAnExistingNameAndUnknownOrEmptyNames()
        MultiUserInstall("admin", 30)
        Run(Sub()
                fmMain.mnuItem33.PerformClick()
                Dim f = fmEntryAccount
                f.txtAccunt.Text = "Administrator" : f.txtPassword1.Text = "pw" : f.txtPassword2.Text = "pw"
                ' The five refusals in order: the reserved name gives M1087, the existing "admin"
                ' gives M1011, the unknown "nobody" gives M1054 for both update and delete, and a
                ' blank name gives M1003.
                f.btnInsert.PerformClick()
                f.txtAccunt.Text = "admin"
                f.btnInsert.PerformClick()
                f.txtAccunt.Text = "nobody"
                f.btnUpdate.PerformClick()
                f.btnDelete.PerformClick()
                f.txtAccunt.Text = " "
                f.btnDelete.PerformClick()
                Assert.Equal({Msg("M1087"), Msg("M1011"), Msg("M1054"), Msg("M1054"), Msg("M1003")}, Shown)
                Assert.Equal({"admin:30"}, Accounts())
                ' Names are compared as they are stored, trimmed.
                For Each s In {" Administrator", "admin "}
                    f.txtAccunt.Text = s : f.btnInsert.PerformClick()
                Next
                ' Shown keeps every message of the run, so the first five are skipped before
                ' comparing.
                Assert.Equal({Msg("M1087"), Msg("M1011")}, Shown.Skip(5))
                Assert.Equal({"admin:30"}, Accounts())
            End Sub, LoggedIn("admin"))
    End Sub

    <Fact> Public Sub FirstRunWizardChecksTheFirstAccountThenSavesModeAndAccount()
        FreshInstall()
        ' The wait function is called many times; nStep makes it drive the wizard only once.
        Dim nStep As Integer    ' 0 before the wizard, 1 in it, 2 after
        Run(Sub()
                Assert.Equal({Msg("M1004"), Msg("M1016"), Msg("M1015"), Msg("M1017"), Msg("M1011") & vbCrLf & Msg("M1012")}, Shown)
                Assert.True(bMultiMode)
                Assert.Equal(10, Authority)
                Assert.Equal({"doctor:10"}, Accounts())
            End Sub,
            Function()
                Dim w = fmSetModeAccount
                ' Returns at once while the wizard is being driven (nStep = 1) or before it has
                ' appeared.
                If nStep = 1 OrElse (nStep = 0 AndAlso (w Is Nothing OrElse Not w.Visible)) Then Return False
                If nStep = 0 Then
                    nStep = 1
                    ' Queues replies for the five message boxes the clicks below raise: four OK,
                    ' then Yes.
                    Answer("OK", "OK", "OK", "OK", "Yes")
                    w.rdBtnMulti.Checked = True
                    w.btnNext.PerformClick()
                    ' The empty account gives M1004, the missing password M1016, and a single
                    ' password M1015.
                    w.btnEntry.PerformClick()
                    w.txtAccunt.Text = "doctor"
                    w.btnEntry.PerformClick()
                    w.txtPassword1.Text = "pw"
                    w.btnEntry.PerformClick()
                    w.txtPassword2.Text = "px"
                    ' Mismatched passwords give M1017 and clear the first box.
                    w.btnEntry.PerformClick()
                    Assert.Equal("", w.txtPassword1.Text)
                    w.txtPassword1.Text = "pw" : w.txtPassword2.Text = "pw"
                    ' Matching passwords register "doctor".
                    w.btnEntry.PerformClick()
                    w.txtAccunt.Text = "doctor" : w.txtPassword1.Text = "pw" : w.txtPassword2.Text = "pw"
                    w.rdBtn1.Checked = True
                    ' Repeating the registered name raises the combined M1011/M1012 prompt,
                    ' answered Yes; Accounts() still ends with one "doctor:10".
                    w.btnEntry.PerformClick()
                    w.btnExit.PerformClick()
                    nStep = 2
                    Return False
                End If
                ' After the wizard, the same wait logs in as the new account.
                Return LoggedIn("doctor")()
            End Function)
    End Sub

    <Fact> Public Sub GraphStandardValuesAreRangeCheckedThenSaved()
        SingleUserInstall()
        Run(Sub()
                fmMain.mnuItem34.PerformClick()
                Dim f = fmGraphStdVal
                Dim t As ControlDB.clsGraphStdVal.tGraphStdVal
                ' Index 2 against index 0 puts the low bound above the high one.
                f.cmbLo3.SelectedIndex = 2
                f.cmbHi3.SelectedIndex = 0
                f.btnEntry.PerformClick()
                Assert.Equal({Msg("M1048"), Msg("M1057")}, Shown)
                objDB.GraphStdVal.GetData(t, 0, "")
                ' The refused save leaves the stored values at 1 and 2.
                Assert.Equal({1, 2}, {t.DpLo, t.DpHi})
                f.cmbHi3.SelectedIndex = 2
                f.cmbTm.SelectedIndex = 0
                f.btnEntry.PerformClick()
                objDB.GraphStdVal.GetData(t, 0, "")
                ' Each stored value is the combo index plus one: index 2 becomes 3 and index 0
                ' becomes 1.
                Assert.Equal({3, 3, 1}, {t.DpLo, t.DpHi, t.TmHi})
            End Sub)
    End Sub

    Private Shared Function Modes() As String()
        Dim m() As ControlDB.clsMeasModeMain.tMeasModeMain = Nothing
        objDB.MeasModeMain.GetData("ORDER BY ID", m, "")
        Return m.Select(Function(x)
                            Dim s() As ControlDB.clsMeasModeSub.tMeasModeSub = Nothing
                            objDB.MeasModeSub.GetData("WHERE ID = " & x.ID & " ORDER BY TimeStart", s, 0, "")
                            ' Each mode is written as its name followed by " HH:mm/interval" for
                            ' each time slot, in order of start time.
                            Return x.ModeName & String.Concat(s.Select(Function(y) " " & y.TimeStart.ToString("HH:mm") & "/" & y.TimeInterval))
                        End Function).ToArray()
    End Function

    <Fact> Public Sub MeasurementModesAreListedAddedChangedAndDeleted()
        SingleUserInstall()
        Run(Sub()
                fmMain.mnuItem35.PerformClick()
                Dim f = fmMenteMeasMode
                Assert.Equal("Standard", f.vasMain.ActiveSheet.GetText(0, 0))
                Assert.Equal("Standard", f.txtName.Text)
                f.txtName.Text = "Night"
                Dim pick = Sub(c As ComboBox, s As String) c.SelectedIndex = c.FindStringExact(s)
                ' Fills the third slot with 23:30 every 15 minutes.
                pick(f.cmbHH3, "23") : pick(f.cmbMM3, "30") : pick(f.cmbInterval3, "15 min")
                f.btnEntry.PerformClick()
                Assert.Equal({"Standard 07:00/30 22:00/60", "Night 07:00/30 22:00/60 23:30/15"}, Modes())
                Assert.Equal("Night", f.vasMain.ActiveSheet.GetText(1, 0))
                ' Index 0 in the first slot's combos removes that slot; the result keeps only
                ' 22:00 (now 120 min) and 23:30.
                f.cmbHH1.SelectedIndex = 0 : f.cmbMM1.SelectedIndex = 0 : f.cmbInterval1.SelectedIndex = 0
                pick(f.cmbInterval2, "120 min")
                f.btnEntry.PerformClick()
                Assert.Equal({"Standard 07:00/30 22:00/60", "Night 22:00/120 23:30/15"}, Modes())
                ' Deletes the mode on show, "Night", and shows M1036.
                f.btnDelete.PerformClick()
                Assert.Equal({"Standard 07:00/30 22:00/60"}, Modes())
                Assert.Equal("", f.vasMain.ActiveSheet.GetText(1, 0))
                Assert.Equal({Msg("M1048"), Msg("M1048"), Msg("M1036")}, Shown)
            End Sub)
    End Sub

    ' The name is stored trimmed; the saved mode is shown again, so the next save changes it and not the mode shown before.
    <Fact> Public Sub ModeNamedWithALeadingSpaceIsShownAndChangedAsSaved()
        SingleUserInstall()
        Run(Sub()
                fmMain.mnuItem35.PerformClick()
                Dim f = fmMenteMeasMode
                f.txtName.Text = " Late"
                ' Saves " Late" as "Late".
                f.btnEntry.PerformClick()
                f.cmbInterval2.SelectedIndex = f.cmbInterval2.FindStringExact("120 min")
                ' The second save updates "Late" rather than adding another mode or changing
                ' "Standard".
                f.btnEntry.PerformClick()
                Assert.Equal({"Standard 07:00/30 22:00/60", "Late 07:00/30 22:00/120"}, Modes())
            End Sub)
    End Sub

    <Fact> Public Sub ChosenLanguageIsSavedAndTheNextStartRunsInIt()
        SingleUserInstall()
        Run(Sub()
                fmMain.mnuItem36.PerformClick()
                Assert.True(fmSelLang.rdbLang2.Checked)
                fmSelLang.rdbLang6.Checked = True
                fmSelLang.btnOK.PerformClick()
                Assert.Equal({Msg("M1038")}, Shown)
                Assert.Equal("en", sLang)
            End Sub)
        ' The second Run is a fresh start that reads the saved language.
        Dim zh As New Resources.ResourceManager("EvtaLia.msg-zh", GetType(EvtaLia.modMain).Assembly)
        Run(Sub()
                Assert.Equal("zh-CN", Threading.Thread.CurrentThread.CurrentUICulture.Name)
                ' Without the reader key, Help > Manual only shows M1101, which must be the
                ' Chinese text.
                Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree(AppPaths, False)
                fmMain.mnuItem61.PerformClick()
                Assert.Equal({zh.GetString("M1101")}, Shown)
                ' Guards the check above: if both resources held the same text, it would prove
                ' nothing.
                Assert.NotEqual(zh.GetString("M1101"), New Resources.ResourceManager("EvtaLia.msg-en", GetType(EvtaLia.modMain).Assembly).GetString("M1101"))
            End Sub)
    End Sub

    <Fact> Public Sub VersionWindowDrawsTheVersionTextOverTheSplashPicture()
        SingleUserInstall()
        Run(Sub()
                fmMain.mnuItem62.PerformClick()
                Dim f = Application.OpenForms.OfType(Of EvtaLia.frmVersion).Single()
                Assert.NotNull(f.picImage.Image)
                ' Gives the window time to paint before the screen is sampled.
                Wait(1500)
                ' Samples a strip starting at 30 % across and 65 % down the picture, where the
                ' version text is drawn; CopyFromScreen needs the window to be uncovered.
                Dim p = f.picImage.PointToScreen(New Point(CInt(f.picImage.Width * 0.3), CInt(f.picImage.Height * 0.65)))
                Using bmp As New Bitmap(f.picImage.Width \ 2, 24)
                    Using g = Graphics.FromImage(bmp)
                        g.CopyFromScreen(p, Point.Empty, bmp.Size)
                    End Using
                    ' Any black pixel counts as drawn text.
                    Assert.Contains(Enumerable.Range(0, bmp.Width).SelectMany(Function(x) Enumerable.Range(0, bmp.Height).Select(Function(y) bmp.GetPixel(x, y).ToArgb())), Function(c) c = Color.Black.ToArgb())
                End Using
                f.btnOK.PerformClick()
                ' OK closes and disposes the window.
                Assert.True(f.IsDisposed)
            End Sub)
    End Sub

    ''' <summary>Command lines of the running stand-in readers, by process id.</summary>
    Private Shared Function Readers() As Dictionary(Of Integer, String)
        Dim d As New Dictionary(Of Integer, String)
        ' Each numeric directory under /proc is a running process.
        For Each p In IO.Directory.GetDirectories("/proc")
            Dim id As Integer
            If Not Integer.TryParse(IO.Path.GetFileName(p), id) Then Continue For
            Try
                ' cmdline separates arguments with NUL characters; replacing them gives a trailing
                ' space after the last argument.
                Dim c = IO.File.ReadAllText(p & "/cmdline").Replace(vbNullChar, " ")
                ' A process can exit between the listing and the read; the IOException catch skips
                ' it.
                If c.Contains(ReaderDir & "AcroRd32.exe") Then d(id) = c
            Catch ex As IO.IOException
            End Try
        Next
        Return d
    End Function

    <Fact> Public Sub HelpManualOpensTheManualInTheRegisteredReaderElseSaysM1101()
        SingleUserInstall()
        Run(Sub()
                Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree(AppPaths, False)
                ' With no key registered, the click shows M1101 and starts nothing.
                fmMain.mnuItem61.PerformClick()
                Assert.Equal({Msg("M1101")}, Shown)
                Using k = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(AppPaths)
                    k.SetValue("Path", ReaderDir)
                End Using
                Try
                    fmMain.mnuItem61.PerformClick()
                    ' The trailing space matches the NUL after the manual path.
                    Assert.Contains(Readers().Values, Function(c) c.EndsWith("AcroRd32.exe .\manual\1WMPD4001541A_TM9502.pdf "))
                    ' No new message: the only entry is the M1101 from the first click.
                    Assert.Single(Shown)
                Finally
                    Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree(AppPaths, False)
                    For Each id In Readers().Keys
                        Diagnostics.Process.GetProcessById(id).Kill()
                    Next
                End Try
            End Sub)
    End Sub

End Class
