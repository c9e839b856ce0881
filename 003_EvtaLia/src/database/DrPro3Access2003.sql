-- The patient database: tables and starting rows. The build makes database/DrPro3Access2003.mdb
-- from this file with the sqlite3 command; the Jet stand-in in ControlDB (stubs/Jet) opens it.
-- As in Jet: text compares without regard to case (COLLATE NOCASE), Yes/No is stored as -1/0
-- (BIT), Date/Time as 'yyyy-MM-dd HH:mm:ss' text, Now() defaults use local time.
-- UserMode and LoginUser start empty: the first start goes through the first-run wizard.

CREATE TABLE Folder (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    ParentID INTEGER DEFAULT 0,
    Name TEXT COLLATE NOCASE,
    MeasMode INTEGER DEFAULT 0,
    Exempt BIT NOT NULL DEFAULT 0,
    CreateDateTime DATETIME DEFAULT (datetime('now','localtime'))
);

CREATE TABLE UserMode (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    SingleUserMode BIT NOT NULL DEFAULT 0,
    CreateDateTime DATETIME DEFAULT (datetime('now','localtime'))
);

CREATE TABLE LoginUser (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    UserName TEXT COLLATE NOCASE,
    UserPassword TEXT COLLATE NOCASE,
    Authority INTEGER DEFAULT 0,
    Hide BIT NOT NULL DEFAULT 0,
    LastLoginDateTime DATETIME,
    LastLogoutDateTime DATETIME,
    Reserve TEXT COLLATE NOCASE,
    CreateDateTime DATETIME DEFAULT (datetime('now','localtime'))
);

CREATE TABLE Patient (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    KarteNO TEXT COLLATE NOCASE,
    FolderID INTEGER DEFAULT 0,
    LastName TEXT COLLATE NOCASE,
    FirstName TEXT COLLATE NOCASE,
    Address TEXT COLLATE NOCASE,
    Phone TEXT COLLATE NOCASE,
    Email TEXT COLLATE NOCASE,
    Sex INTEGER DEFAULT 0,
    Birthday DATETIME,
    Height TEXT COLLATE NOCASE,
    Weight TEXT COLLATE NOCASE,
    Ssn TEXT COLLATE NOCASE,
    Medicare TEXT COLLATE NOCASE,
    Insurance TEXT COLLATE NOCASE,
    Doctor TEXT COLLATE NOCASE,
    Medications TEXT COLLATE NOCASE,
    Pastillnesses1 INTEGER DEFAULT 0,
    Pastillnesses2 INTEGER DEFAULT 0,
    Pastillnesses3 INTEGER DEFAULT 0,
    Pastillnesses4 INTEGER DEFAULT 0,
    Pastillnesses5 INTEGER DEFAULT 0,
    Pastillnesses6 INTEGER DEFAULT 0,
    MeasMode INTEGER DEFAULT 0,
    Comments1 TEXT COLLATE NOCASE,
    Comments2 TEXT COLLATE NOCASE,
    BpLo INTEGER DEFAULT 0,
    BpHi INTEGER DEFAULT 0,
    PulLo INTEGER DEFAULT 0,
    PulHi INTEGER DEFAULT 0,
    DpLo INTEGER DEFAULT 0,
    DpHi INTEGER DEFAULT 0,
    TmHi INTEGER DEFAULT 0,
    TmHiHome INTEGER DEFAULT 0,
    Exclude BIT NOT NULL DEFAULT 0,
    Reserve TEXT COLLATE NOCASE,
    CreateDateTime DATETIME DEFAULT (datetime('now','localtime')),
    UpdateDateTime DATETIME DEFAULT (datetime('now','localtime'))
);

-- Deleting a folder deletes its patients and the folders below it (the patient window deletes
-- only the Folder row); the Jet stand-in turns on recursive_triggers, so this fires at each depth.
CREATE TRIGGER FolderDeletePatient AFTER DELETE ON Folder
BEGIN
    DELETE FROM Patient WHERE FolderID = OLD.ID;
    DELETE FROM Folder WHERE ParentID = OLD.ID;
END;

CREATE TABLE Hospital (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    LastName TEXT COLLATE NOCASE,
    FirstName TEXT COLLATE NOCASE,
    Address TEXT COLLATE NOCASE,
    Phone TEXT COLLATE NOCASE,
    Email TEXT COLLATE NOCASE,
    CompanyName TEXT COLLATE NOCASE,
    CreateDateTime DATETIME DEFAULT (datetime('now','localtime'))
);

CREATE TABLE GraphStdVal (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    BpLo INTEGER DEFAULT 0,
    BpHi INTEGER DEFAULT 0,
    PulLo INTEGER DEFAULT 0,
    PulHi INTEGER DEFAULT 0,
    DpLo INTEGER DEFAULT 0,
    DpHi INTEGER DEFAULT 0,
    TmHi INTEGER DEFAULT 0,
    TmHiHome INTEGER DEFAULT 0,
    ModeKorO INTEGER DEFAULT 0,
    HpAIS INTEGER DEFAULT 0,
    HpAID INTEGER DEFAULT 0,
    HpSIS INTEGER DEFAULT 0,
    HpSID INTEGER DEFAULT 0,
    HoAIS INTEGER DEFAULT 0,
    HoAID INTEGER DEFAULT 0,
    HoSIS INTEGER DEFAULT 0,
    HoSID INTEGER DEFAULT 0,
    PrnDatalist BIT NOT NULL DEFAULT 0,
    PrnCorrelation BIT NOT NULL DEFAULT 0,
    PrnHistogram BIT NOT NULL DEFAULT 0,
    PrnCircadian BIT NOT NULL DEFAULT 0,
    PrnHBI BIT NOT NULL DEFAULT 0,
    PrnAve BIT NOT NULL DEFAULT 0,
    PrnDP BIT NOT NULL DEFAULT 0,
    PrnMini BIT NOT NULL DEFAULT 0,
    PrBpPulLo INTEGER DEFAULT 0,
    PrBpPulHi INTEGER DEFAULT 0,
    PrDPLo INTEGER DEFAULT 0,
    PrDPHi INTEGER DEFAULT 0,
    PrTmHi INTEGER DEFAULT 0,
    CreateDateTime DATETIME DEFAULT (datetime('now','localtime')),
    UpdateDateTime DATETIME DEFAULT (datetime('now','localtime'))
);

CREATE TABLE MeasModeMain (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    ModeName TEXT COLLATE NOCASE,
    CreateDateTime DATETIME DEFAULT (datetime('now','localtime')),
    UpdateDateTime DATETIME DEFAULT (datetime('now','localtime'))
);

-- ID is the MeasModeMain ID the schedule line belongs to; TimeStart is a time of day (year 0001).
CREATE TABLE MeasModeSub (
    ID INTEGER DEFAULT 0,
    TimeStart DATETIME,
    TimeInterval INTEGER DEFAULT 0,
    CreateDateTime DATETIME DEFAULT (datetime('now','localtime')),
    UpdateDateTime DATETIME DEFAULT (datetime('now','localtime'))
);

CREATE TABLE MeasMain (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    PatientID INTEGER DEFAULT 0,
    MeasDateTime DATETIME,
    MeasMach TEXT COLLATE NOCASE,
    ModeCSV TEXT COLLATE NOCASE,
    AnalyzeMode INTEGER DEFAULT 0,
    StartAll DATETIME,
    PeriodAll INTEGER DEFAULT 0,
    StartPart DATETIME,
    PeriodPart INTEGER DEFAULT 0,
    H1Amin INTEGER DEFAULT 0,
    H1Amax INTEGER DEFAULT 0,
    H2Amin INTEGER DEFAULT 0,
    H2Amax INTEGER DEFAULT 0,
    H1Pmin INTEGER DEFAULT 0,
    H1Pmax INTEGER DEFAULT 0,
    H2Pmin INTEGER DEFAULT 0,
    H2Pmax INTEGER DEFAULT 0,
    Val1A INTEGER DEFAULT 0,
    Val2A INTEGER DEFAULT 0,
    Val1P INTEGER DEFAULT 0,
    Val2P INTEGER DEFAULT 0,
    DataSelected BIT NOT NULL DEFAULT 0,
    RiseTime TEXT COLLATE NOCASE,
    BedTime TEXT COLLATE NOCASE,
    FirstPrs TEXT COLLATE NOCASE,
    CuffSize TEXT COLLATE NOCASE,
    RecorderID TEXT COLLATE NOCASE,
    BuzzerMode BIT NOT NULL DEFAULT 0,
    DispMode BIT NOT NULL DEFAULT 0,
    MeasMode INTEGER DEFAULT 0,
    LastSelected BIT NOT NULL DEFAULT 0,
    CreateUserName TEXT COLLATE NOCASE,
    UpdateUserName TEXT COLLATE NOCASE,
    CreateDateTime DATETIME DEFAULT (datetime('now','localtime')),
    UpdateDateTime DATETIME DEFAULT (datetime('now','localtime'))
);

CREATE TABLE MeasSub (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    MeasureID INTEGER DEFAULT 0,
    MeasDateTime DATETIME,
    Exclude BIT NOT NULL DEFAULT 0,
    Sleep BIT NOT NULL DEFAULT 0,
    Manual BIT NOT NULL DEFAULT 0,
    DataID TEXT COLLATE NOCASE,
    Comment TEXT COLLATE NOCASE,
    KorO INTEGER DEFAULT 0,
    KPp INTEGER DEFAULT 0,
    KDia INTEGER DEFAULT 0,
    KPul INTEGER DEFAULT 0,
    KSys INTEGER DEFAULT 0,
    KMap INTEGER DEFAULT 0,
    KDP REAL DEFAULT 0,
    KError TEXT COLLATE NOCASE,
    KEcode INTEGER DEFAULT 0,
    OPp INTEGER DEFAULT 0,
    ODia INTEGER DEFAULT 0,
    OPul INTEGER DEFAULT 0,
    OSys INTEGER DEFAULT 0,
    OMap INTEGER DEFAULT 0,
    ODP REAL DEFAULT 0,
    OError TEXT COLLATE NOCASE,
    OEcode INTEGER DEFAULT 0,
    KODataID INTEGER DEFAULT 0,
    CreateDateTime DATETIME DEFAULT (datetime('now','localtime')),
    UpdateDateTime DATETIME DEFAULT (datetime('now','localtime'))
);

CREATE TABLE SetLang (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    LangKind TEXT COLLATE NOCASE,
    AreaKind TEXT COLLATE NOCASE
);

CREATE TABLE DBVersion (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    DBVer TEXT COLLATE NOCASE,
    CreateDateTime DATETIME DEFAULT (datetime('now','localtime'))
);

CREATE TABLE MeasCondition (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    PatientID INTEGER DEFAULT 0,
    RecorderType TEXT COLLATE NOCASE,
    LendDateTime DATETIME,
    RecorderSN TEXT COLLATE NOCASE,
    Display BIT NOT NULL DEFAULT 0,
    DataID TEXT COLLATE NOCASE,
    IntervalMode INTEGER DEFAULT 0,
    Sleep INTEGER DEFAULT 0,
    Start1 DATETIME,
    Interval1 INTEGER DEFAULT 0,
    Start2 DATETIME,
    Interval2 INTEGER DEFAULT 0,
    Start3 DATETIME,
    Interval3 INTEGER DEFAULT 0,
    Start4 DATETIME,
    Interval4 INTEGER DEFAULT 0,
    Start5 DATETIME,
    Interval5 INTEGER DEFAULT 0,
    Start6 DATETIME,
    Interval6 INTEGER DEFAULT 0,
    EndTime DATETIME,
    Buzzer BIT NOT NULL DEFAULT 0,
    FirstRate TEXT COLLATE NOCASE,
    MaxRate TEXT COLLATE NOCASE,
    CreateDateTime DATETIME DEFAULT (datetime('now','localtime')),
    UpdateDateTime DATETIME DEFAULT (datetime('now','localtime'))
);

-- Starting rows
INSERT INTO SetLang (LangKind, AreaKind) VALUES ('en', 'US');
INSERT INTO DBVersion (DBVer) VALUES ('V1.00.000');

-- The root folder, and below it the Exempt folder (a trash folder: the main menu deletes its
-- patients, export leaves it out).
INSERT INTO Folder (ID, ParentID, Name, MeasMode, Exempt) VALUES (1, 0, 'Patients', 0, 0);
INSERT INTO Folder (ID, ParentID, Name, MeasMode, Exempt) VALUES (2, 1, 'Trash', 0, -1);

-- Graph ranges are 1-based picks (BP/pulse 50-200, DP 0-40, 24 hours), TmHiHome and the print
-- picks 0-based; day/night limits 135/85 and 120/70 mmHg, home 135/85.
INSERT INTO GraphStdVal (BpLo, BpHi, PulLo, PulHi, DpLo, DpHi, TmHi, TmHiHome, ModeKorO,
    HpAIS, HpAID, HpSIS, HpSID, HoAIS, HoAID, HoSIS, HoSID,
    PrnDatalist, PrnCorrelation, PrnHistogram, PrnCircadian, PrnHBI, PrnAve, PrnDP, PrnMini,
    PrBpPulLo, PrBpPulHi, PrDPLo, PrDPHi, PrTmHi)
VALUES (2, 2, 2, 2, 1, 2, 2, 0, 1,
    135, 85, 120, 70, 135, 85, 135, 85,
    -1, -1, -1, -1, -1, -1, -1, -1,
    1, 1, 0, 1, 1);

-- One measuring mode: every 30 minutes from 07:00, every 60 minutes from 22:00.
INSERT INTO MeasModeMain (ID, ModeName) VALUES (1, 'Standard');
INSERT INTO MeasModeSub (ID, TimeStart, TimeInterval) VALUES (1, '0001-01-01 07:00:00', 30);
INSERT INTO MeasModeSub (ID, TimeStart, TimeInterval) VALUES (1, '0001-01-01 22:00:00', 60);
