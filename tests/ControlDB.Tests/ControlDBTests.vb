' ControlDB's table managers on the Jet stand-in, joined as modMain joins them: New clsControlDB(log
' folder), SetMDBFile, OpenDB(password), then the managers. Each test gets its own database, made
' by sqlite3 from the shipped schema and starting rows (DrPro3Access2003.sql).
Imports ControlDB

''' <summary>
''' xUnit builds a new instance of this class for each test and calls Dispose after it, so the
''' constructor gives every test its own database file and Dispose removes it.
''' </summary>
Public Class ControlDBTests
    Implements IDisposable

    ''' <summary>
    ''' The folder name ends in a new Guid in "N" form (32 hex digits, no hyphens), so test
    ''' instances never share a folder or a database file.
    ''' </summary>
    Private ReadOnly sDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "ControlDBTests" & Guid.NewGuid().ToString("N"))
    Private ReadOnly objDB As clsControlDB
    ''' <summary>
    ''' sErr receives the error text from each manager call and is passed as the assertion message
    ''' where a failure needs explaining; lnCnt receives the row counts from the GetData overloads
    ''' that return one.
    ''' </summary>
    Private sErr As String = ""
    Private lnCnt As Long

    Public Sub New()
        ' sqlite3 creates this file itself. It keeps the .mdb name that SetMDBFile is given below.
        Dim sMdb As String = IO.Path.Combine(sDir, "DrPro3Access2003.mdb")
        Dim sSql As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DrPro3Access2003.sql")
        IO.Directory.CreateDirectory(sDir)
        ' -bail makes sqlite3 stop at the first failing statement of the script. The .read command
        ' is one quoted argument holding the script path in single quotes, so paths with spaces
        ' still work. With UseShellExecute off, sqlite3 is started directly as a process.
        Using p As Process = Process.Start(New ProcessStartInfo("sqlite3", "-bail """ & sMdb & """ "".read '" & sSql & "'""") With {.UseShellExecute = False})
            ' The database must be fully written before OpenDB touches it, and a nonzero exit code
            ' means the script stopped part way.
            p.WaitForExit()
            Assert.Equal(0, p.ExitCode)
        End Using
        ' The same order as the program's start: the log folder in the constructor, then the file,
        ' then OpenDB. Managers such as objDB.Folder are used only after OpenDB has returned True.
        objDB = New clsControlDB(sDir)
        Assert.True(objDB.SetMDBFile(sMdb))
        Assert.True(objDB.OpenDB("<DB_PASSWORD>", sErr), sErr)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The database is closed first so that its file is no longer held open when the whole
        ' folder is deleted recursively.
        objDB.CloseDB()
        IO.Directory.Delete(sDir, True)
    End Sub

    <Fact>
    Public Sub StartReadsTheShippedRows()
        Dim tVer() As clsDBVersion.tDBVersion = Nothing
        Dim tUser() As clsLoginUser.tLoginUser = Nothing
        Dim tGraph As clsGraphStdVal.tGraphStdVal
        Dim tMode() As clsMeasModeMain.tMeasModeMain = Nothing
        Dim tSub() As clsMeasModeSub.tMeasModeSub = Nothing

        ' Most checks below follow the same reader pattern: CreateRecordSet with a condition (""
        ' reads every row), then Read or HasRows, then CloseReader before the next query on that
        ' manager.
        Assert.True(objDB.SetLang.CreateRecordSet("", sErr))
        Assert.True(objDB.SetLang.Read())
        Assert.Equal("en-US", objDB.SetLang.LangKind & "-" & objDB.SetLang.AreaKind)
        objDB.SetLang.CloseReader()
        Assert.True(objDB.DBVersion.GetData(tVer, lnCnt, sErr))
        Assert.Equal("V1.00.000", tVer(0).DBVer)
        ' UserMode and LoginUser are empty, so the first start runs the first-run wizard.
        Assert.True(objDB.UserMode.CreateRecordSet("", sErr))
        Assert.False(objDB.UserMode.HasRows)
        objDB.UserMode.CloseReader()
        Assert.True(objDB.LoginUser.GetData("", tUser, lnCnt, sErr))
        Assert.Equal(0L, lnCnt)
        Assert.True(objDB.GraphStdVal.GetData(tGraph, lnCnt, sErr))
        Assert.Equal(1L, lnCnt)
        Assert.Equal(2, tGraph.BpHi)
        ' The modes are ordered by ID so that tMode(0) is the first shipped mode, and its ID
        ' selects that mode's schedule rows in the next call.
        Assert.True(objDB.MeasModeMain.GetData("ORDER BY ID", tMode, sErr))
        Assert.True(objDB.MeasModeSub.GetData("WHERE ID = " & tMode(0).ID & " ORDER BY TimeStart ASC", tSub, lnCnt, sErr))
        ' A time-only date literal has the date part 1 Jan 0001, so the stored TimeStart must read
        ' back with that same date part to compare equal.
        Assert.Equal(#7:00:00 AM#, tSub(0).TimeStart)
        Assert.Equal(60, tSub(1).TimeInterval)
    End Sub

    ' Jet stores Yes as -1: the folder tree lists the root before the Exempt folder.
    <Fact>
    Public Sub YesNoSortsAndComparesAsJet()
        Dim tFolder() As clsFolder.tFolder = Nothing
        ' With Yes stored as -1, DESC puts 0 (Patients, not Exempt) before -1 (Trash, Exempt). If
        ' Yes were stored as 1, Trash would come first.
        Assert.True(objDB.Folder.GetData("Order by Exempt DESC, ParentID, ID", tFolder, sErr))
        Assert.Equal({"Patients", "Trash"}, {tFolder(0).Name, tFolder(1).Name})
        Assert.Equal({False, True}, {tFolder(0).Exempt, tFolder(1).Exempt})
        tFolder = Nothing
        ' The literal True in the condition must match the stored -1; the next query uses
        ' lower-case false, so the keyword is matched without regard to case.
        Assert.True(objDB.Folder.GetData("WHERE Exempt = True", tFolder, sErr))
        Assert.Equal("Trash", Assert.Single(tFolder).Name)
        tFolder = Nothing
        Assert.True(objDB.Folder.GetData("WHERE Exempt = false ORDER BY ID", tFolder, sErr))
        Assert.Equal("Patients", Assert.Single(tFolder).Name)
    End Sub

    <Fact>
    Public Sub FolderIsAddedRenamedMovedAndDeleted()
        Dim tFolder() As clsFolder.tFolder = Nothing
        ' The new folder's parent is 1, which the check on ParentID below confirms.
        Assert.True(objDB.Folder.InsertRecord(1, "Ward A", 0, sErr))
        ' 'WARD a' still finds "Ward A", so text comparison ignores case.
        Assert.True(objDB.Folder.GetData("WHERE Name = 'WARD a'", tFolder, sErr))
        Dim sID As String = tFolder(0).ID.ToString()
        Assert.Equal(1L, tFolder(0).ParentID)
        ' The ID and the new parent are passed as strings and the optional argument is left out.
        ' The reread below shows that both the name and the parent changed.
        Assert.True(objDB.Folder.UpdateRecord(sID, "2", "Ward B", , sErr))
        Assert.True(objDB.Folder.CreateRecordSet("WHERE ID = " & sID, sErr))
        Assert.True(objDB.Folder.Read())
        Assert.Equal("Ward B 2", objDB.Folder.Name & " " & objDB.Folder.ParentID)
        objDB.Folder.CloseReader()
        Assert.True(objDB.Folder.DeleteRecord(sID, sErr))
        Assert.True(objDB.Folder.CreateRecordSet("WHERE ID = " & sID, sErr))
        Assert.False(objDB.Folder.HasRows)
        objDB.Folder.CloseReader()
    End Sub

    ''' <summary>
    ''' Asserts that a UserMode row exists and returns the SingleUserMode flag of the first row
    ''' read.
    ''' </summary>
    Private Function SingleUserMode() As Boolean
        Assert.True(objDB.UserMode.CreateRecordSet("", sErr))
        Assert.True(objDB.UserMode.Read())
        SingleUserMode = objDB.UserMode.SingleUserMode
        objDB.UserMode.CloseReader()
    End Function

    <Fact>
    Public Sub UserModeIsSetAndChanged()
        ' UserMode starts empty in the shipped data, so this insert creates the only row.
        ' UpdateRecord takes no key and changes that row.
        Assert.True(objDB.UserMode.InsertRecord(True, sErr))
        Assert.True(SingleUserMode())
        Assert.True(objDB.UserMode.UpdateRecord(False, sErr))
        Assert.False(SingleUserMode())
    End Sub

    <Fact>
    Public Sub LoginUserIsAddedUpdatedAndDeleted()
        Dim tUser() As clsLoginUser.tLoginUser = Nothing
        ' The arguments are name, password and authority 20. Authority is passed as a number here
        ' but as the string "30" in UpdateRecord.
        Assert.True(objDB.LoginUser.InsertRecord("Doctor", "secret", 20, sErr))
        ' "DOCTOR" matches the row stored as "Doctor", so the user is found without regard to
        ' case. Last login is given as a text date, which reads back as 14:07 on 5 March below.
        Assert.True(objDB.LoginUser.UpdateRecord("DOCTOR", "secret2", "30", "2024-03-05 14:07:00", "", "", sErr))
        ' This overload has no error argument and gets an empty password. It returns False, and
        ' the row keeps secret2 and 30, as the checks below show.
        Assert.False(objDB.LoginUser.UpdateRecord("Doctor", "", "40"))
        Assert.True(objDB.LoginUser.GetData("WHERE Hide = FALSE ORDER BY ID", tUser, lnCnt, sErr))
        Assert.Equal(1L, lnCnt)
        Assert.Equal("secret2 30", tUser(0).UserPassword & " " & tUser(0).Authority)
        Assert.Equal(#3/5/2024 2:07:00 PM#, tUser(0).LastLoginDateTime)
        ' The logout time was never set, and it reads back as Date.MinValue.
        Assert.Equal(Date.MinValue, tUser(0).LastLogoutDateTime)
        Assert.True(objDB.LoginUser.DeleteRecord("doctor", sErr))
        Assert.True(objDB.LoginUser.GetData("", tUser, lnCnt, sErr))
        Assert.Equal(0L, lnCnt)
    End Sub

    ''' <summary>
    ''' The values include ', #, ? and the text True inside quotes, which all have meaning in SQL or
    ''' Jet literals. This lets the round trip show they are stored as typed. The built row is
    ''' returned after the insert.
    ''' </summary>
    Private Function NewPatient() As clsPatient.tPatient
        NewPatient = New clsPatient.tPatient With {.KarteNO = "K-100", .FolderID = 1, .LastName = "O'Neil",
            .FirstName = "Ann", .Address = "", .Phone = "555", .Email = "", .Sex = 2, .Birthday = #4/1/1960#,
            .Height = "170", .Weight = "65", .Ssn = "", .Medicare = "", .Insurance = "", .Doctor = "Dr. #1/2/3#?",
            .Medications = "", .Pastillnesses2 = 1, .MeasMode = 1, .Comments1 = "It's true", .Comments2 = "",
            .BpLo = 2, .BpHi = 2, .Exclude = True, .Reserve = ""}
        Assert.True(objDB.Patient.InsertRecord(NewPatient, sErr), sErr)
    End Function

    ''' <summary>
    ''' Fails unless the condition matches exactly one patient, then returns that row.
    ''' </summary>
    Private Function ReadPatient(ByVal sCondition As String) As clsPatient.tPatient
        Dim tP() As clsPatient.tPatient = Nothing
        Assert.True(objDB.Patient.GetData(sCondition, tP, lnCnt, sErr), sErr)
        Assert.Equal(1L, lnCnt)
        Return tP(0)
    End Function

    ' Quoted text keeps #, ?, ' and True as typed; KarteNo is found without regard to case.
    <Fact>
    Public Sub PatientIsAddedUpdatedMovedAndDeleted()
        NewPatient()
        Dim t As clsPatient.tPatient = ReadPatient("WHERE KarteNo = 'k-100'")
        Assert.Equal("O'Neil|Dr. #1/2/3#?|It's true|2|1", String.Join("|", t.LastName, t.Doctor, t.Comments1, t.Sex, t.Pastillnesses2))
        Assert.Equal(#4/1/1960#, t.Birthday)
        Assert.True(t.Exclude)
        t.LastName = "Smith"
        t.Exclude = False
        Assert.True(objDB.Patient.UpdateRecord(t, sErr), sErr)
        ' UpdateFolderID moves the patient by ID after the full-row update. The reread shows the
        ' name, the folder and Exclude together.
        Assert.True(objDB.Patient.UpdateFolderID(t.ID.ToString(), "2", sErr), sErr)
        t = ReadPatient("WHERE ID = " & t.ID)
        Assert.Equal("Smith 2 False", t.LastName & " " & t.FolderID & " " & t.Exclude)
        ' The patient is deleted by its KarteNo alone, with the other keys empty. HasRows being
        ' False afterwards also shows the shipped data holds no patient rows.
        Assert.True(objDB.Patient.DeleteRecord("", "K-100", "", "", sErr))
        Assert.True(objDB.Patient.CreateRecordSet("", sErr))
        Assert.False(objDB.Patient.HasRows)
        objDB.Patient.CloseReader()
    End Sub

    ' UpdateRecord2 goes through DataAdapter.Fill, the command builder and DataAdapter.Update.
    <Fact>
    Public Sub CommandBuilderWritesTheChangedRowBack()
        NewPatient()
        Dim t As clsPatient.tPatient = ReadPatient("ORDER BY KarteNo")
        t.Weight = "70"
        t.Exclude = False
        t.Birthday = #12/31/1959#
        ' The filter on Exclude = False below finds the row only if the changed Exclude was
        ' written back. LastName, which was not changed, must survive the write.
        Assert.True(objDB.Patient.UpdateRecord2(t, t.ID.ToString(), "", sErr), sErr)
        t = ReadPatient("WHERE Exclude = False")
        Assert.Equal("70 O'Neil", t.Weight & " " & t.LastName)
        Assert.Equal(#12/31/1959#, t.Birthday)
    End Sub

    <Fact>
    Public Sub HospitalIsEnteredChangedAndCleared()
        Dim tH() As clsHospital.tHospital = Nothing
        Dim tData As New clsHospital.tHospital With {.LastName = "Clinic", .FirstName = "North Clinic", .Address = "1 Road",
            .Phone = "555", .Email = "", .CompanyName = "Health"}
        ' The hospital table holds one row: UpdateRecord and DeleteRecord take no key, and the
        ' count after the update is 1.
        Assert.True(objDB.Hospital.InsertRecord(tData, sErr))
        tData.Phone = "556"
        Assert.True(objDB.Hospital.UpdateRecord(tData, sErr))
        Assert.True(objDB.Hospital.GetData(tH, lnCnt, sErr))
        Assert.Equal("1 North Clinic 556", lnCnt & " " & tH(0).FirstName & " " & tH(0).Phone)
        Assert.True(objDB.Hospital.DeleteRecord(sErr))
        Assert.True(objDB.Hospital.GetData(tH, lnCnt, sErr))
        Assert.Equal(0L, lnCnt)
    End Sub

    <Fact>
    Public Sub GraphStdValIsUpdatedAndReplaced()
        Dim tData As clsGraphStdVal.tGraphStdVal
        ' GraphStdVal ships with a single row, which is edited here in memory and written back
        ' without a key.
        Assert.True(objDB.GraphStdVal.GetData(tData, lnCnt, sErr))
        tData.HpAIS = 140
        tData.PrnHBI = False
        Assert.True(objDB.GraphStdVal.UpdateRecord(tData, sErr))
        ' tData is cleared so that the values checked next can only have come from the read.
        tData = Nothing
        Assert.True(objDB.GraphStdVal.GetData(tData, lnCnt, sErr))
        ' PrnMini was not changed here, so True is its shipped value.
        Assert.Equal("140 False True", tData.HpAIS & " " & tData.PrnHBI & " " & tData.PrnMini)
        tData.TmHi = 3
        ' Deleting and then inserting the edited record replaces the whole row: the count stays 1,
        ' TmHi becomes 3 and the earlier update (140, False) is kept.
        Assert.True(objDB.GraphStdVal.DeleteRecord(sErr))
        Assert.True(objDB.GraphStdVal.InsertRecord(tData, sErr))
        tData = Nothing
        Assert.True(objDB.GraphStdVal.GetData(tData, lnCnt, sErr))
        Assert.Equal("1 3 140 False", lnCnt & " " & tData.TmHi & " " & tData.HpAIS & " " & tData.PrnHBI)
    End Sub

    <Fact>
    Public Sub MeasModeMainIsAddedFoundAndDeleted()
        Dim tMode() As clsMeasModeMain.tMeasModeMain = Nothing
        Assert.True(objDB.MeasModeMain.InsertRecord("Night", sErr))
        ' 'NIGHT' finds "Night", the same case-blind match as for folders.
        Assert.True(objDB.MeasModeMain.GetData("WHERE ModeName = 'NIGHT'", tMode, sErr))
        Assert.Equal("Night", Assert.Single(tMode).ModeName)
        Assert.True(objDB.MeasModeMain.DeleteRecord(tMode(0).ID.ToString(), sErr))
        Assert.True(objDB.MeasModeMain.CreateRecordSet("WHERE ModeName = 'Night'", sErr))
        Assert.False(objDB.MeasModeMain.Read())
        objDB.MeasModeMain.CloseReader()
    End Sub

    ' Start times are times of day (year 0001) and are read back in time order.
    <Fact>
    Public Sub MeasModeSubScheduleIsStoredInTimeOrder()
        Dim tSub() As clsMeasModeSub.tMeasModeSub = Nothing
        ' CDate of a bare time gives the date 1 Jan 0001. The 22:00 row is inserted first, so the
        ' ordered read must reverse the insert order.
        Assert.True(objDB.MeasModeSub.InsertRecord(5, CDate("22:00:00"), 60, sErr))
        Assert.True(objDB.MeasModeSub.InsertRecord(5, CDate("07:30:00"), 15, sErr))
        Assert.True(objDB.MeasModeSub.GetData("WHERE ID = 5 ORDER BY TimeStart", tSub, lnCnt, sErr))
        Assert.Equal({#7:30:00 AM#, #10:00:00 PM#}, {tSub(0).TimeStart, tSub(1).TimeStart})
        Assert.Equal(15, tSub(0).TimeInterval)
        ' The row is picked by ID 5 and start time 07:30, so only its interval changes (15 to 30),
        ' while the 22:00 row keeps 60.
        Assert.True(objDB.MeasModeSub.UpdateRecord(5, CDate("07:30:00"), 30, sErr), sErr)
        Assert.True(objDB.MeasModeSub.GetData("WHERE ID = 5 ORDER BY TimeStart", tSub, lnCnt, sErr))
        Assert.Equal({30, 60}, {tSub(0).TimeInterval, tSub(1).TimeInterval})
        ' Deleting by ID removes every schedule row of mode 5 at once.
        Assert.True(objDB.MeasModeSub.DeleteRecord("5", sErr))
        Assert.True(objDB.MeasModeSub.GetData("WHERE ID = 5", tSub, lnCnt, sErr))
        Assert.Equal(0L, lnCnt)
    End Sub

    ' A session is found again by its exact time, as a #MM/dd/yyyy HH:mm:ss# literal.
    <Fact>
    Public Sub MeasMainIsAddedFoundUpdatedAndDeleted()
        Dim tM() As clsMeasMain.tMeasMain = Nothing
        Dim tData As New clsMeasMain.tMeasMain With {.PatientID = 7, .MeasDateTime = #3/5/2024 2:07:09 PM#,
            .MeasMach = "ABPM", .ModeCSV = "2D", .StartAll = #3/5/2024 3:00:00 PM#, .PeriodAll = 24,
            .DataSelected = True, .RiseTime = "07:00", .BedTime = "22:00", .CreateUserName = "Doctor", .UpdateUserName = "Doctor"}
        ' The literal is month first: 03/05/2024 14:07:09 is the same moment as #3/5/2024 2:07:09
        ' PM# in tData.
        Const WHERE_SESSION As String = "WHERE PatientID = 7  AND MeasDateTime = #03/05/2024 14:07:09#"
        Assert.True(objDB.MeasMain.InsertRecord(tData, sErr), sErr)
        ' Both flags are cleared with raw SQL so that UpdateRecord2 setting LastSelected to True
        ' later shows up as a change.
        Assert.True(objDB.ExecuteFreeSQL("UPDATE MeasMain SET LastSelected = False , DataSelected = False WHERE PatientID = 7", sErr))
        Assert.True(objDB.MeasMain.GetData(WHERE_SESSION, tM, lnCnt, sErr), sErr)
        Assert.Equal("1 False False 2D", lnCnt & " " & tM(0).LastSelected & " " & tM(0).DataSelected & " " & tM(0).ModeCSV)
        ' StartPart was never written, and it reads back as Date.MinValue.
        Assert.Equal(Date.MinValue, tM(0).StartPart)
        tData = tM(0)
        tData.AnalyzeMode = 1
        Assert.True(objDB.MeasMain.UpdateRecord(tData, tData.ID.ToString(), "7", CStr(tData.MeasDateTime), sErr), sErr)
        tData.StartPart = #3/6/2024 9:00:00 AM#
        tData.LastSelected = True
        ' The second update changes StartPart and LastSelected. AnalyzeMode 1, written by the
        ' first update, must still be there.
        Assert.True(objDB.MeasMain.UpdateRecord2(tData, tData.ID.ToString(), "", "", sErr), sErr)
        Assert.True(objDB.MeasMain.GetData(WHERE_SESSION, tM, lnCnt, sErr), sErr)
        Assert.Equal("1 True", tM(0).AnalyzeMode & " " & tM(0).LastSelected)
        Assert.Equal(#3/6/2024 9:00:00 AM#, tM(0).StartPart)
        Assert.True(objDB.MeasMain.DeleteRecord(tData.ID.ToString(), "", "", sErr))
        Assert.True(objDB.MeasMain.GetData(WHERE_SESSION, tM, lnCnt, sErr))
        Assert.Equal(0L, lnCnt)
    End Sub

    ''' <summary>
    ''' Builds one reading per time, all under MeasureID 5 with KPp 40, KDia 80 and KPul 72, and
    ''' stores them with a single PutData call.
    ''' </summary>
    Private Sub PutReadings(ByVal ParamArray dtTimes() As Date)
        Dim tS(dtTimes.Length - 1) As clsMeasSub.tMeasSub
        For i As Integer = 0 To dtTimes.Length - 1
            tS(i) = New clsMeasSub.tMeasSub With {.MeasureID = 5, .MeasDateTime = dtTimes(i), .DataID = "1", .Comment = "",
                .KPp = 40, .KDia = 80, .KPul = 72, .KError = "", .OError = ""}
        Next
        Assert.True(objDB.MeasSub.PutData(tS, sErr), sErr)
    End Sub

    <Fact>
    Public Sub MeasSubReadingsAreAddedExcludedAndDeleted()
        Dim tS() As clsMeasSub.tMeasSub = Nothing
        PutReadings(#3/5/2024 10:00:00 AM#, #3/5/2024 10:30:00 AM#, #3/5/2024 11:00:00 AM#)
        Assert.True(objDB.MeasSub.GetData("WHERE MeasureID = 5 ORDER BY ID", tS, lnCnt, sErr), sErr)
        ' Only KPp, KDia and KPul were given, yet KSys, KMap and KDP read back as 120, 93 and 8.6F
        ' (a Single).
        Assert.Equal("3 120 93", lnCnt & " " & tS(0).KSys & " " & tS(0).KMap)
        Assert.Equal(8.6F, tS(0).KDP)
        tS(1).Exclude = True
        ' The reading is updated by its ID and MeasureID "5". The filtered read below drops the
        ' excluded 10:30 reading, leaving 10:00 and 11:00.
        Assert.True(objDB.MeasSub.UpdateRecord(tS(1), tS(1).ID.ToString(), "5", sErr), sErr)
        Assert.True(objDB.MeasSub.GetData("WHERE MeasureID = 5 AND Exclude = False ORDER BY MeasDateTime", tS, lnCnt, sErr))
        Assert.Equal({#3/5/2024 10:00:00 AM#, #3/5/2024 11:00:00 AM#}, {tS(0).MeasDateTime, tS(1).MeasDateTime})
        Assert.Equal(2L, lnCnt)
        ' Deleting by MeasureID "5" removes all three readings.
        Assert.True(objDB.MeasSub.DeleteRecord("5", sErr))
        Assert.True(objDB.MeasSub.GetData("WHERE MeasureID = 5", tS, lnCnt, sErr))
        Assert.Equal(0L, lnCnt)
    End Sub

    ' A day's readings are selected with >= midnight and < the next midnight.
    <Fact>
    Public Sub DateLiteralRangeSelectsOneDay()
        Dim tS() As clsMeasSub.tMeasSub = Nothing
        ' Two times sit just outside 5 March (23:59:59 on the 4th and midnight on the 6th) and two
        ' are inside it. The range must keep exactly the two inside: the >= excludes the first and
        ' the < excludes the last.
        PutReadings(#3/4/2024 11:59:59 PM#, #3/5/2024#, #3/5/2024 11:59:59 PM#, #3/6/2024#)
        Assert.True(objDB.MeasSub.GetData("WHERE (MeasureID = 5) AND (MeasDateTime >= #03/05/2024 00:00:00# AND MeasDateTime < #03/06/2024 00:00:00#) ORDER BY MeasDateTime, ID", tS, lnCnt, sErr), sErr)
        Assert.Equal(2L, lnCnt)
        Assert.Equal({#3/5/2024#, #3/5/2024 11:59:59 PM#}, {tS(0).MeasDateTime, tS(1).MeasDateTime})
    End Sub

    <Fact>
    Public Sub SetLangIsReplaced()
        ' SetLang is cleared before the insert, so the second Read returning False shows the table
        ' holds one row.
        Assert.True(objDB.SetLang.DeleteRecord(sErr))
        Assert.True(objDB.SetLang.InsertRecord("fr", "FR", sErr))
        Assert.True(objDB.SetLang.CreateRecordSet("", sErr))
        Assert.True(objDB.SetLang.Read())
        Assert.Equal("fr-FR", objDB.SetLang.LangKind & "-" & objDB.SetLang.AreaKind)
        Assert.False(objDB.SetLang.Read())
        objDB.SetLang.CloseReader()
    End Sub

    <Fact>
    Public Sub DBVersionIsUpdated()
        Dim tVer() As clsDBVersion.tDBVersion = Nothing
        Assert.True(objDB.DBVersion.GetData(tVer, lnCnt, sErr))
        tVer(0).DBVer = "V1.00.001"
        ' The version row is updated without a key, and the count stays 1 afterwards.
        Assert.True(objDB.DBVersion.UpdateRecord(tVer(0), sErr))
        Assert.True(objDB.DBVersion.GetData(tVer, lnCnt, sErr))
        Assert.Equal("1 V1.00.001", lnCnt & " " & tVer(0).DBVer)
    End Sub

End Class
