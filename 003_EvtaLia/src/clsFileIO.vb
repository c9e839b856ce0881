' Imports measurement files with systolic, diastolic and pulse data into the database, and writes
' stored data back out in the same file layouts. ImportsFile lets the user pick files and passes
' each one to CSVImportsFile. That method chooses ImportFileDatV2, ImportFileCsvV2 or
' ImportFileCsvV3 from the extension and the first line. Each reader builds one patient record and
' a list of MeasSub rows, inserts or updates the patient by KarteNO, inserts one new MeasMain
' header, and then stores the rows tagged with that header's ID. ExportsFile shows the save dialog
' and then calls DrPro3CSV, or DrPro2CSV followed by DrPro2DAT; each writer reads
' SaveFileDialog.FileName, so the dialog must run first. The writers place text at the columns and
' character positions that the matching readers parse, so a layout change on one side needs the
' same change on the other.
Option Strict Off
Option Explicit On

Imports System
Imports System.Drawing.Imaging
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports CommABPM
Imports ControlDB

''' <summary>
''' Derives from Component so it can be put in a container and disposed with it. The two dialogs and
''' the components field are its only fields; everything else comes from the shared objDB, rm,
''' sLang, sArea and LoginName.
''' </summary>
Public Class clsFileIO
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' FileGet fills this structure field by field in declaration order. Each VBFixedString size
    ''' sets how many characters that field takes from the file, so reordering or resizing a field
    ''' shifts every field after it.
    ''' </summary>
    Private Structure PT_INFO_RECORD
        Dim IsLoded As Short                '2-0(2)
        Dim PtDayMode As Byte               '2-2(1)
        Dim PtRecorderType As Byte          '2-3(1)
        <VBFixedString(21)> Public PtDate As String             '2-4(21)
        <VBFixedString(11)> Public PtTime As String             '2-25(11)
        Dim PtId As Byte                    '2-36(1)
        <VBFixedString(21)> Public PtName As String             '2-37(21)
        <VBFixedString(51)> Public PtAddress As String          '2-58(51)
        <VBFixedString(21)> Public PtPhone As String            '2-109(21)
        <VBFixedString(63)> Public MdName As String             '2-130(63)
        <VBFixedString(51)> Public MdAddress As String          '2-193(51)
        <VBFixedString(21)> Public MdPhone As String            '2-244(21)
        <VBFixedString(21)> Public PtSsn As String              '2-265(21)
        <VBFixedString(41)> Public PtInsurance As String        '2-286(41)
        <VBFixedString(21)> Public PtMedicare As String         '2-327(21)
        <VBFixedString(11)> Public PtAge As String              '2-348(11)
        <VBFixedString(11)> Public PtSex As String              '2-359(11)
        <VBFixedString(11)> Public PtHeight As String           '2-370(11)
        <VBFixedString(11)> Public PtWeight As String           '2-381(11)
        <VBFixedString(61)> Public PtMedication As String       '2-392(61)
        ''' <summary>
        ''' Only the first 400 characters reach the database: ImportFileDatV2 copies characters
        ''' 1-200 to Comments1 and 201-400 to Comments2.
        ''' </summary>
        <VBFixedString(401)> Public PtComments As String        '2-453(401)
        ''' <summary>
        ''' Of the two sleep/awake pairs, only PtSleep1 and PtAwake1 are read; they become BedTime
        ''' and RiseTime of the new MeasMain header.
        ''' </summary>
        <VBFixedString(11)> Public PtSleep1 As String           '2-854(11)
        <VBFixedString(11)> Public PtAwake1 As String           '2-865(11)
        <VBFixedString(11)> Public PtSleep2 As String           '2-876(11)
        <VBFixedString(11)> Public PtAwake2 As String           '2-887(11)
    End Structure

    ''' <summary>
    ''' Multiselect is on, so one ImportsFile call can import several files. The filter offers .csv
    ''' first and .dat second.
    ''' </summary>
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' ExportsFile replaces this filter for each export mode before showing the dialog. The writers
    ''' take their target path from FileName after the dialog closes.
    ''' </summary>
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' ExportsFile returns _OK and _NG explicitly. A cancelled dialog also ends with 0, because the
    ''' Integer result is never set on that path.
    ''' </summary>
    Const _OK As Integer = 0
    Const _NG As Integer = -1

    ''' <summary>
    ''' Adding the component to Container means disposing the container also disposes this component
    ''' and, through Dispose, the components field.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The designer container is disposed only when disposing is True, meaning an explicit Dispose
    ''' call and not finalization; Component then finishes its own cleanup.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "Doctor Pro 2/3 CSV Exports Files|*.csv|Doctor Pro 2 dat Exports Files|*.dat"
        Me.OpenFileDialog.Multiselect = True
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.Filter = "CSV Files(*.csv)|*.csv"

    End Sub

    ''' <summary>
    ''' Shows the open dialog and imports each chosen file in turn. The three output arrays grow in
    ''' step, so index k of each describes the k-th file: its path, the patient name returned by the
    ''' reader, and "OK" or "NG". A failing file only raises nNgCnt, so the function returns True on
    ''' cancel and on partial failure; it returns False only when an exception escapes this method
    ''' itself. Example: three files where the second fails give nSumCnt 3, nNgCnt 1 and sJudge OK,
    ''' NG, OK.
    ''' </summary>
    Public Function ImportsFile(ByVal sPatinetID As String, ByRef nSumCnt As Integer, ByRef nNgCnt As Integer, ByRef sRetFileName() As String, ByRef sRetPtName() As String, ByRef sJudge() As String) As Boolean
        Dim bRet As Boolean
        Dim sPtName As String
        Dim i As Integer
        Dim sTemp() As String
        Dim sFileName As String

        Try
            ' The counters are reset first so that a cancelled dialog still reports zero files.
            nSumCnt = 0 : nNgCnt = 0

            With OpenFileDialog
                ' RestoreDirectory makes the dialog put the process's current directory back when
                ' it closes, so browsing does not change where relative paths resolve.
                .RestoreDirectory = True
                If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                    nSumCnt = 0
                    Return True
                End If

                If .FileNames.Length <= 0 Then
                    nSumCnt = 0
                    Return True
                End If

                For i = 0 To .FileNames.Length - 1
                    sFileName = .FileNames(i)

                    ' Splitting on every dot and taking the last piece gives the extension:
                    ' "C:\a.b\x.DAT" gives "DAT", and ToUpper makes the comparison
                    ' case-insensitive. A name without a dot gives the whole path, which never
                    ' equals "DAT", so such a file takes the CSV route.
                    sTemp = Split(sFileName, ".")

                    ' The same sPtName variable is reused for every file. CSVImportsFile clears it
                    ' first, and the readers set it only just before returning True, so a failed
                    ' file is listed with an empty name.
                    bRet = CSVImportsFile(sFileName, sPatinetID, sPtName, IIf(sTemp(UBound(sTemp)).ToUpper = "DAT", True, False))

                    ' ReDim Preserve with nSumCnt as the upper bound adds one slot per file and
                    ' keeps the earlier entries.
                    ReDim Preserve sRetFileName(nSumCnt)
                    ReDim Preserve sRetPtName(nSumCnt)
                    ReDim Preserve sJudge(nSumCnt)
                    sRetFileName(nSumCnt) = sFileName
                    sRetPtName(nSumCnt) = sPtName
                    sJudge(nSumCnt) = IIf(bRet = True, "OK", "NG")
                    nSumCnt += 1
                    If bRet = False Then
                        nNgCnt += 1
                    End If
                Next
            End With

            Return True

        Catch ex As Exception
            ' rm.GetString("C4") supplies the caption used by most error boxes in this class.
            MsgBox("clsFileIO:ImportsFile:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
            Return False
        End Try
    End Function

    '**********************************************************************
    '*  Title   : ファイルインポート用関数
    '*  Date    : 2009/9/
    '*  Comment :
    '*  Arg     : sFileName : Input : ファイル名
    '*          : sPatientID : Input : 患者ID
    '*          : sPtName : Output : 患者名
    '*          : bDAT : Input : DATファイルかどうか
    '**********************************************************************
    Private Function CSVImportsFile(ByVal sFileName As String, ByVal sPatientID As String, ByRef sPtName As String, Optional ByVal bDAT As Boolean = False) As Boolean
        ' bImported is what the chosen import returns: True on success.
        Dim bImported As Boolean
        ' 戻り値の設定例
        Dim bRetVal As Boolean

        ' 戻り値の初期化
        bRetVal = True

        Try
            ' Clearing here stops the previous file's name, still held in the caller's variable,
            ' from being reported for this file.
            sPtName = ""

            If bDAT = False Then
                Dim fs As Integer
                Dim strLine As String
                Dim bIsEvtaLia As Boolean

                ' The first line is read only to choose the reader: any occurrence of "EvtaLia"
                ' selects the newer CSV format. The file is closed again before the chosen import
                ' reopens it. An empty file makes LineInput throw, which is reported and returns
                ' False.
                fs = FreeFile()
                FileOpen(fs, sFileName, OpenMode.Input, OpenAccess.Read, OpenShare.LockRead)

                strLine = LineInput(fs)
                If InStr(strLine, "EvtaLia") <> 0 Then
                    bIsEvtaLia = True
                End If
                'ファイルクローズ.
                FileClose(fs)

                If bIsEvtaLia = False Then
                    bImported = ImportFileCsvV2(sFileName, sPatientID, sPtName)
                ElseIf bIsEvtaLia = True Then
                    bImported = ImportFileCsvV3(sFileName, sPatientID, sPtName)
                End If

            ElseIf bDAT = True Then
                ' DAT files skip the first-line check. ImportFileDatV2 reads the text rows itself
                ' and takes patient data from a binary companion file.
                bImported = ImportFileDatV2(sFileName, sPatientID, sPtName)
            End If

            Return bImported
        Catch ex As Exception
            ' An error here shows only the exception text, while ImportsFile's handler prefixes
            ' the class and method name.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, rm.GetString("C4"))
            Return False
        End Try
    End Function

    '**********************************************************************
    '*  Title   : ファイルインポート(DrPro2 dat file)
    '*  Date    : 2009/9/
    '*  Comment :
    '*  Arg     : sFileName : Input : ファイル名
    '*          : sPatientID : Input : 患者ID
    '*          : sPtName : Output : 患者名
    '**********************************************************************
    Private Function ImportFileDatV2(ByVal sFileName As String, ByVal sPatientID As String, ByRef sPtName As String) As Boolean
        ' Imports a text .dat file of hex-encoded measurement lines, plus the patient record from
        ' a binary companion file with the same name and a .p30 or .p extension. The steps run in
        ' this order: read the patient, read the rows, write the patient, write a new MeasMain
        ' header, write the rows. The first step that fails returns False and leaves earlier
        ' database writes in place. The path must end in a three-letter extension, because the
        ' extension is removed by length.
        Dim sKey As String
        Dim sErrText As String
        Dim PtRec As PT_INFO_RECORD

        Dim fs As Integer
        Dim sFolderName As String
        Dim nFolderID As Integer

        Dim sTempFilename As String
        Dim strLine As String

        Dim nSumCnt As Integer

        Dim sHead As String

        ' These buffers are pre-filled with spaces because, in binary mode, FileGet reads as many
        ' characters into a string as it already holds: two, two and four here. These reads only
        ' move the file position past the header, so PtRec starts after the first eight
        ' characters.
        Dim bufMeasMode As New String(" "c, 2)
        Dim bufTimeRes As New String(" "c, 4)

        Dim nMeasKMonth As Integer
        Dim nMeasKDay As Integer
        Dim nMeasKHour As Integer
        Dim nMeasKMin As Integer
        Dim nMeasKSys As Integer
        Dim nMeasKDia As Integer
        Dim nMeasKPul As Integer
        Dim nMeasKErr As Integer
        Dim nMeasKIHB As Integer
        Dim nMeasKYear As Integer

        Dim nMeasOSys As Integer
        Dim nMeasODia As Integer
        Dim nMeasOPul As Integer
        Dim nMeasOErr As Integer
        Dim nMeasOIHB As Integer

        Dim nRetCnt As Long
        ' These are single-slot arrays: the patient and the measurement header are always built in
        ' element 0.
        Dim aryMeasMain(0) As ControlDB.clsMeasMain.tMeasMain
        Dim recPtInfo(0) As ControlDB.clsPatient.tPatient
        Dim recPtInfo2() As ControlDB.clsPatient.tPatient
        Dim aryMeasSub() As ControlDB.clsMeasSub.tMeasSub

        Dim retDate As DateTime
        Dim i As Integer
        Dim sWhere As String

        Const PP_INFO_PTD As String = "WHERE ID = "

        Try

            'Open File *.p30 and Read Patinent Data.
            Try
                ' Removing the last three characters keeps the dot of a three-letter extension.
                ' "D:\in\A01.dat" becomes "D:\in\A01.", so the companion is looked for as
                ' "D:\in\A01.p30" and then as "D:\in\A01.p"; Dir returns "" for a name that does
                ' not exist.
                sTempFilename = Mid(sFileName, 1, sFileName.Length - 3) + "p30"
                If Dir(sTempFilename) = "" Then
                    sTempFilename = Mid(sFileName, 1, sFileName.Length - 3) + "p"
                    If Dir(sTempFilename) = "" Then
                        ' Without a companion file nothing is read or written. Message key M1095
                        ' supplies the text.
                        MsgBox(rm.GetString("M1095"), MsgBoxStyle.Exclamation, rm.GetString("C4"))
                        Return False
                    End If
                End If

                fs = FreeFile()
                ' The companion is opened in binary mode and is closed in the Finally even when a
                ' read fails.
                FileOpen(fs, sTempFilename, OpenMode.Binary, OpenAccess.Read, OpenShare.Default)
                FileGet(fs, bufMeasMode)
                FileGet(fs, bufMeasMode)
                FileGet(fs, bufTimeRes)
                FileGet(fs, PtRec)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, rm.GetString("C4"))
                Return False
            Finally
                FileClose(fs)
            End Try


            '一旦前処理をしてからforループする。

            'フォルダー名
            'ファイル名から拡張子と、パス部分を取り去ったもの.
            sFolderName = sFileName
            ' Removes the directory part one segment at a time by cutting everything up to and
            ' including the first backslash until none is left. "D:\in\A01.dat" becomes
            ' "in\A01.dat" and then "A01.dat".
            Do Until InStr(sFolderName, "\") <= 0
                sFolderName = Mid(sFolderName, InStr(sFolderName, "\") + 1, sFolderName.Length) 'ディレクトリを分離する。
            Loop

            ' Dropping four characters removes a dot and a three-letter extension, leaving "A01".
            ' Its first 20 characters become KarteNO for a new patient.
            sFolderName = Mid(sFolderName, 1, sFolderName.Length - 4) '拡張子を取り除く.

            ' With no patient ID, a new patient is described from the companion record and filed
            ' under a folder from the ParentID = 0 query. With an ID, the existing patient's
            ' KarteNO is reused so the rows attach to that patient.
            If sPatientID = "" Then
                '読込データ用のフォルダー名を決定する.
                If objDB.Folder.CreateRecordSet("WHERE ParentID = 0", "") = False Then
                    Return False
                End If
                ' The loop overwrites nFolderID on every row, so the ID of the last row read wins.
                ' With no rows, nFolderID stays 0.
                Do While (objDB.Folder.Read(""))
                    nFolderID = objDB.Folder.ID
                Loop
                objDB.Folder.CloseReader("")
                i = 0
                ' The record's single name string goes into both LastName and FirstName. Either
                ' part falls back to KarteNO when the name is blank after CutNull.
                recPtInfo(i).KarteNO = Mid(sFolderName, 1, 20)
                recPtInfo(i).FolderID = nFolderID
                recPtInfo(i).LastName = CutNull(PtRec.PtName)
                If recPtInfo(i).LastName = "" Then
                    recPtInfo(i).LastName = recPtInfo(i).KarteNO
                End If
                recPtInfo(i).FirstName = CutNull(PtRec.PtName)
                If recPtInfo(i).FirstName = "" Then
                    recPtInfo(i).FirstName = recPtInfo(i).KarteNO
                End If
                recPtInfo(i).Address = CutNull(PtRec.PtAddress)
                recPtInfo(i).Phone = CutNull(PtRec.PtPhone)
                recPtInfo(i).Email = ""
                recPtInfo(i).Sex = 0
                recPtInfo(i).Birthday = Now
                ' A height that is blank or not numeric is stored as zero; otherwise the text is
                ' converted to Single, so "170.5" gives 170.5. Weight follows the same rule.
                If CutNull(PtRec.PtHeight) <> "" Then
                    If IsNumeric(CutNull(PtRec.PtHeight)) = True Then
                        recPtInfo(i).Height = CType(CutNull(PtRec.PtHeight), Single)
                    Else
                        recPtInfo(i).Height = CType(0, String)
                    End If
                Else
                    recPtInfo(i).Height = CType(0, String)
                End If
                If (CutNull(PtRec.PtWeight) <> "") Then
                    If IsNumeric(CutNull(PtRec.PtWeight)) = True Then
                        recPtInfo(i).Weight = CType(CutNull(PtRec.PtWeight), Single)
                    Else
                        recPtInfo(i).Weight = CType(0, String)
                    End If
                Else
                    recPtInfo(i).Weight = CType(0, String)
                End If
                recPtInfo(i).Ssn = CutNull(PtRec.PtSsn)
                recPtInfo(i).Medicare = CutNull(PtRec.PtMedicare)
                recPtInfo(i).Insurance = CutNull(PtRec.PtInsurance)
                recPtInfo(i).Doctor = CutNull(PtRec.MdName)
                recPtInfo(i).Medications = CutNull(PtRec.PtMedication)
                ' Comments are split at 200 characters: a 250-character text puts characters 1-200
                ' in Comments1 and 201-250 in Comments2. Mid returns "" when the start is past the
                ' end.
                recPtInfo(i).Comments1 = Mid(CutNull(PtRec.PtComments), 1, 200)
                recPtInfo(i).Comments2 = Mid(CutNull(PtRec.PtComments), 201, 200)
                recPtInfo(i).Exclude = True
            Else
                ' Val turns the ID text into a number for the WHERE clause, so "12" and " 12" both
                ' give ID = 12. Exactly one matching patient is required.
                If objDB.Patient.GetData(PP_INFO_PTD & Val(sPatientID), recPtInfo2, nRetCnt, sErrText) = False Then
                    Return False
                End If
                If nRetCnt <> 1 Then
                    Return False
                End If

                ' Only KarteNO is copied; it is the key that the insert-or-update step after the
                ' read looks up.
                recPtInfo(0).KarteNO = recPtInfo2(0).KarteNO
            End If

            Try
                fs = FreeFile()
                nSumCnt = 0
                ' The .dat file itself is read as text, one measurement per line.
                FileOpen(fs, sFileName, OpenMode.Input, OpenAccess.Read, OpenShare.Default)
                Do Until EOF(fs)

                    strLine = LineInput(fs)

                    ' The first eight characters hold the device key. A line without TM20, UA- or
                    ' UB- in them leaves the loop through Exit Try, which still runs the Finally.
                    ' Rows read before that line are kept, so a trailing #PATIENT block ends
                    ' reading without failing the import.
                    sKey = Mid(strLine, 1, 8).Trim

                    If InStr(sKey, "TM20") = 0 And InStr(sKey, "UA-") = 0 And InStr(sKey, "UB-") = 0 Then
                        Exit Try
                    End If

                    'Read Measure Data.
                    sHead = Mid(strLine, 1, 8).Trim
                    ' Each value is two hex digits at a fixed position, converted through the "&H"
                    ' prefix: "78" gives 120 and "4F" gives 79. Characters 11-20 hold five K
                    ' values, 21-30 hold year, month, day, hour and minute, and 31-40 hold five O
                    ' values. A pair that is not hex makes CInt throw, and the Catch below then
                    ' fails the whole file.
                    nMeasKSys = CInt("&H" & Mid(strLine, 11, 2))
                    nMeasKDia = CInt("&H" & Mid(strLine, 13, 2))
                    nMeasKPul = CInt("&H" & Mid(strLine, 15, 2))
                    nMeasKErr = CInt("&H" & Mid(strLine, 17, 2))
                    nMeasKIHB = CInt("&H" & Mid(strLine, 19, 2))
                    nMeasKYear = CInt("&H" & Mid(strLine, 21, 2))
                    ' Two-digit years are windowed: values above 50 become 19xx and the rest 20xx,
                    ' so "0F" (15) gives 2015 and "5A" (90) gives 1990. DrPro2DAT writes year
                    ' minus 2000 plus 100, so 2015 is written as "73" (115) and arrives here as
                    ' 1900 + 115 = 2015.
                    If nMeasKYear > 50 Then
                        nMeasKYear += 1900
                    Else
                        nMeasKYear += 2000
                    End If
                    nMeasKMonth = CInt("&H" & Mid(strLine, 23, 2))
                    nMeasKDay = CInt("&H" & Mid(strLine, 25, 2))
                    nMeasKHour = CInt("&H" & Mid(strLine, 27, 2))
                    nMeasKMin = CInt("&H" & Mid(strLine, 29, 2))
                    nMeasOSys = CInt("&H" & Mid(strLine, 31, 2))
                    nMeasODia = CInt("&H" & Mid(strLine, 33, 2))
                    nMeasOPul = CInt("&H" & Mid(strLine, 35, 2))
                    nMeasOErr = CInt("&H" & Mid(strLine, 37, 2))
                    nMeasOIHB = CInt("&H" & Mid(strLine, 39, 2))

                    ReDim Preserve aryMeasSub(nSumCnt)

                    i = nSumCnt

                    ' The parts are zero-padded to fixed widths, for example "2015", "03", "07",
                    ' "09", "05" with seconds "00", and ChgPartDataToDate then builds the DateTime
                    ' under the current sLang and sArea.
                    aryMeasSub(i).MeasDateTime = ChgPartDataToDate(sLang, sArea, nMeasKYear.ToString("0000"), nMeasKMonth.ToString("00"), nMeasKDay.ToString("00"), nMeasKHour.ToString("00"), nMeasKMin.ToString("00"), "00")
                    ' The systolic values are stored in KPp and OPp, the same fields DrPro2DAT
                    ' writes back. This reader leaves KSys and OSys unset. Error codes are stored
                    ' as text, so no error becomes "0".
                    aryMeasSub(i).KPp = nMeasKSys
                    aryMeasSub(i).KDia = nMeasKDia
                    aryMeasSub(i).KPul = nMeasKPul
                    aryMeasSub(i).KError = nMeasKErr.ToString
                    aryMeasSub(i).KEcode = nMeasKIHB
                    aryMeasSub(i).OPp = nMeasOSys
                    aryMeasSub(i).ODia = nMeasODia
                    aryMeasSub(i).OPul = nMeasOPul
                    aryMeasSub(i).OError = nMeasOErr.ToString
                    aryMeasSub(i).OEcode = nMeasOIHB

                    ' KorO records which sides are present, judged by non-zero systolic values: 3
                    ' for both, 2 for O only, 1 for K only. A row is kept (Exclude False) only
                    ' when every present side has error "0". For example, K systolic 0 and O
                    ' systolic 120 with O error 0 give KorO 2 and Exclude False.
                    If nMeasKSys <> 0 And nMeasOSys <> 0 Then
                        aryMeasSub(i).Comment = GetErrText(nMeasOErr)
                        aryMeasSub(i).KorO = 3
                        aryMeasSub(i).Exclude = IIf((aryMeasSub(i).OError = "0" Or aryMeasSub(i).OError = "") And _
                                                    (aryMeasSub(i).KError = "0" Or aryMeasSub(i).KError = ""), False, True)
                    ElseIf nMeasKSys = 0 And nMeasOSys <> 0 Then
                        aryMeasSub(i).Comment = GetErrText(nMeasOErr)
                        aryMeasSub(i).KorO = 2
                        aryMeasSub(i).Exclude = IIf(aryMeasSub(i).OError = "0" Or aryMeasSub(i).OError = "", False, True)
                    ElseIf nMeasKSys <> 0 And nMeasOSys = 0 Then
                        aryMeasSub(i).Comment = GetErrText(nMeasKErr)
                        aryMeasSub(i).KorO = 1
                        aryMeasSub(i).Exclude = IIf(aryMeasSub(i).KError = "0" Or aryMeasSub(i).KError = "", False, True)

                    Else
                        ' When neither side has a systolic value, the non-zero event code picks
                        ' the side. Both or neither give KorO 3 with the comment taken from the O
                        ' error, and such rows are always excluded.
                        If aryMeasSub(i).KEcode <> 0 And aryMeasSub(i).OEcode = 0 Then
                            aryMeasSub(i).Comment = GetErrText(nMeasKErr)
                            aryMeasSub(i).KorO = 1
                        ElseIf aryMeasSub(i).KEcode = 0 And aryMeasSub(i).OEcode <> 0 Then
                            aryMeasSub(i).Comment = GetErrText(nMeasOErr)
                            aryMeasSub(i).KorO = 2
                        ElseIf aryMeasSub(i).KEcode <> 0 And aryMeasSub(i).OEcode <> 0 Then
                            aryMeasSub(i).Comment = GetErrText(nMeasOErr)
                            aryMeasSub(i).KorO = 3
                        Else
                            aryMeasSub(i).Comment = GetErrText(nMeasOErr)
                            aryMeasSub(i).KorO = 3
                        End If
                        aryMeasSub(i).Exclude = True
                    End If

                    ' DataID is left empty on every imported row.
                    aryMeasSub(i).DataID = ""

                    nSumCnt += 1
                Loop

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, rm.GetString("C4"))
                Return False
            Finally
                FileClose(fs)
            End Try


            '*****
            '*読み込みが終わったらデータベースへセットする。*****
            '*
            sWhere = "WHERE KarteNO = '" & Replace(recPtInfo(0).KarteNO, "'", "''") & "'"
            ' Quotes in KarteNO are doubled before the lookup, so O'Neil becomes O''Neil inside
            ' the literal. recPtInfo2 is cleared before it is reused for this result.
            recPtInfo2 = Nothing
            If objDB.Patient.GetData(sWhere, recPtInfo2, nRetCnt, "") = False Then
                Return False
            End If

            ' No match inserts the patient built above; any match updates from it. Importing the
            ' same KarteNO twice therefore takes the update branch the second time.
            If nRetCnt = 0 Then
                If objDB.Patient.InsertRecord(recPtInfo(0), "") = False Then
                    Return False
                End If
            Else
                If objDB.Patient.UpdateRecord(recPtInfo(0), sErrText) = False Then
                    Return False
                End If
            End If

            ' The re-read below overwrites recPtInfo(0) with the stored row, which supplies the
            ' patient ID that the unselect step and the new header need.
            sWhere = "WHERE KarteNO='" & Replace(recPtInfo(0).KarteNO, "'", "''") & "'"

            '検索
            If objDB.Patient.GetData(sWhere, recPtInfo, nRetCnt, "") = False Then
                Return False
            End If

            ' LastSelected and DataSelected are cleared on every earlier header of this patient,
            ' so the header inserted below, with DataSelected True, is the only selected one.
            If objDB.ExecuteFreeSQL("UPDATE MeasMain SET LastSelected = False , DataSelected = False WHERE PatientID = " & recPtInfo(0).ID, sErrText) = False Then
                MsgBox(sErrText, MsgBoxStyle.Critical, rm.GetString("C4"))
                Return False
            End If

            i = 0

            ' The device key of the last line read names the device. "2D" marks the header as
            ' coming from this reader; the two CSV readers set "2C" and "3C".
            aryMeasMain(i).MeasMach = sHead

            aryMeasMain(i).ModeCSV = "2D"

            aryMeasMain(i).PatientID = recPtInfo(0).ID
            ' MeasDateTime is the import time, not a measurement time. It is used again below to
            ' find the inserted header.
            aryMeasMain(i).MeasDateTime = Now
            ' StartAll is the first row's time truncated to the hour, so 09:37 gives 09:00. With
            ' no rows, aryMeasSub is Nothing, so indexing it throws and the outer Catch returns
            ' False after the patient write has already been made.
            retDate = aryMeasSub(0).MeasDateTime
            retDate = DateAdd(Microsoft.VisualBasic.DateInterval.Minute, -retDate.Minute, retDate)
            aryMeasMain(i).StartAll = DateAdd(Microsoft.VisualBasic.DateInterval.Second, -retDate.Second, retDate)   '測定開始時間
            aryMeasMain(i).StartPart = aryMeasMain(i).StartAll
            ' The end is the last row's time rounded up to a full hour unless it is already on
            ' one, and PeriodAll counts the whole hours in between. A first row at 09:37 and a
            ' last at 17:12 give 09:00 to 18:00 and PeriodAll 9. A last row at 17:00 gives 8,
            ' because this reader adds no extra hour, unlike the CSV readers.
            retDate = aryMeasSub(UBound(aryMeasSub)).MeasDateTime
            If Minute(retDate) <> 0 Or Second(retDate) <> 0 Then
                retDate = DateAdd(Microsoft.VisualBasic.DateInterval.Hour, 1, retDate)
                retDate = DateAdd(Microsoft.VisualBasic.DateInterval.Minute, -retDate.Minute, retDate)
                retDate = DateAdd(Microsoft.VisualBasic.DateInterval.Second, -retDate.Second, retDate)
            End If
            aryMeasMain(i).PeriodAll = DateDiff(Microsoft.VisualBasic.DateInterval.Hour, aryMeasMain(i).StartAll, retDate)
            aryMeasMain(i).PeriodPart = 1
            ' Trim(Chr(0)) followed by Trim strips NUL padding and spaces from the fixed-length
            ' fields.
            aryMeasMain(i).RiseTime = PtRec.PtAwake1.Trim(Chr(0)).Trim
            aryMeasMain(i).BedTime = PtRec.PtSleep1.Trim(Chr(0)).Trim
            aryMeasMain(i).DataSelected = True
            aryMeasMain(i).CreateUserName = LoginName

            If objDB.MeasMain.InsertRecord(aryMeasMain(0), "") = False Then
                Return False
            End If

            ' The new header is found again by patient ID and the MeasDateTime set above,
            ' formatted by ChgDateFormat between # delimiters. The result overwrites aryMeasMain,
            ' so element 0 then carries the database ID.
            sWhere = "WHERE PatientID = " & aryMeasMain(0).PatientID & "  AND MeasDateTime = #" & ChgDateFormat(aryMeasMain(0).MeasDateTime, True) & "#" '検索条件
            If objDB.MeasMain.GetData(sWhere, aryMeasMain, nRetCnt, "") = False Then
                Return False
            End If

            ' Every row gets the header's ID before PutData stores them all in one call.
            For i = 0 To aryMeasSub.Length - 1
                aryMeasSub(i).MeasureID = aryMeasMain(0).ID
            Next i
            If objDB.MeasSub.PutData(aryMeasSub, "") = False Then
                Return False
            End If

            ' The returned name puts LastName first for "ja" and "zh" and FirstName first
            ' otherwise. For a new patient from this reader both parts hold the same text, giving,
            ' for example, "Smith Smith".
            Select Case sLang
                Case "ja", "zh"
                    sPtName = recPtInfo(0).LastName & " " & recPtInfo(0).FirstName
                Case Else
                    sPtName = recPtInfo(0).FirstName & " " & recPtInfo(0).LastName
            End Select

            Return True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, rm.GetString("C4"))
            Return False
        End Try
    End Function

    '**********************************************************************
    '*  Title   : ファイルインポート(DrPro2 csv file)
    '*  Date    : 2009/9/
    '*  Comment :
    '*  Arg     : sFileName : Input : ファイル名
    '*          : sPatientID : Input : 患者ID
    '*          : sPtName : Output : 患者名
    '**********************************************************************
    Private Function ImportFileCsvV2(ByVal sFileName As String, ByVal sPatientID As String, ByRef sPtName As String) As Boolean
        ' Reads the quoted CSV layout that DrPro2CSV writes, routing lines by 0-based index. Index
        ' 1 holds name, sex and age; 3 holds sleep and wake times; 4 holds the column headings;
        ' every line from 5 on is one measurement; 0 and 2 are skipped. After the loop come the
        ' same insert-or-update, unselect, header and row steps as the .dat reader, with ModeCSV
        ' "2C". The input file stays open through the database steps and is closed only in the
        ' Finally.
        Dim fs As Integer
        Dim strLine As String
        Dim sData() As String
        Dim i As Integer
        Dim j As Integer
        Dim nMeasCnt As Integer
        Dim sSeek As String
        Dim sNames() As String

        Dim nMeas1() As Integer
        Dim nMeasK As Boolean
        Dim nMeasO As Boolean
        Dim nKorO As Integer
        Dim nFolderID As Integer
        Dim nFolderCnt As Long
        Dim sErrText As String

        Dim aryMeasMain(0) As ControlDB.clsMeasMain.tMeasMain
        Dim recPtInfo(0) As ControlDB.clsPatient.tPatient
        Dim aryPatient() As ControlDB.clsPatient.tPatient
        Dim aryMeasSub() As ControlDB.clsMeasSub.tMeasSub

        Dim recPtInfoCnt As Integer
        Dim recPtInfo2() As ControlDB.clsPatient.tPatient
        Dim retDate As DateTime
        Dim sWhere As String

        Const PP_INFO_PTD As String = "WHERE ID = "

        Try

            ' Same choice as the .dat reader: a folder from the ParentID = 0 query for a new
            ' patient, or the existing record's KarteNO and FolderID when an ID is given.
            If sPatientID = "" Then
                '読込データ用のフォルダー名を決定する.
                If objDB.Folder.CreateRecordSet("WHERE ParentID = 0", "") = False Then
                    Return False
                End If
                Do While (objDB.Folder.Read(""))
                    nFolderID = objDB.Folder.ID
                Loop
                objDB.Folder.CloseReader("")
            Else
                If objDB.Patient.GetData(PP_INFO_PTD & Val(sPatientID), aryPatient, nFolderCnt, sErrText) = False Then
                    Return False
                End If
                If nFolderCnt <> 1 Then
                    Return False
                End If
            End If

            fs = FreeFile()
            FileOpen(fs, sFileName, OpenMode.Input, OpenAccess.Read, OpenShare.LockRead)
            ' i counts lines from 0; it is never assigned before the loop, so it starts at 0, and
            ' Select Case i routes each line by that index.
            Do Until EOF(fs)
                'ファイル内のデータを１行読む(ただしCR部分は除く).
                strLine = LineInput(fs)
                Select Case i
                    Case 1  '患者データのセット
                        sData = Split(strLine, ",")

                        j = 0

                        ' Dir(sFileName) returns just the file name, and ".csv" is removed:
                        ' "A01.csv" gives "A01", whose first 20 characters become KarteNO for a
                        ' new patient.
                        sSeek = Dir(sFileName)
                        If InStr(sSeek.ToUpper, ".CSV") <> 0 Then
                            sSeek = Mid(sSeek, 1, sSeek.Length - 4)
                        End If

                        If sPatientID = "" Then
                            recPtInfo(j).KarteNO = Mid(sSeek, 1, 20)
                            recPtInfo(j).FolderID = nFolderID
                        Else
                            recPtInfo(j).KarteNO = aryPatient(0).KarteNO
                            recPtInfo(j).FolderID = aryPatient(0).FolderID
                        End If
                        ' A leading and a trailing double quote are turned into spaces and then
                        ' trimmed away, so the quoted field "Smith John" becomes Smith John.
                        If Mid(sData(0), 1, 1) = """" Then
                            Mid(sData(0), 1, 1) = " "
                        End If
                        If Mid(sData(0), sData(0).Length, 1) = """" Then
                            Mid(sData(0), sData(0).Length, 1) = " "
                        End If
                        sData(0) = sData(0).Trim
                        ' An empty name falls back to KarteNO for both parts. Otherwise the name
                        ' is split on a dot, then on a space, then on a full-width space, and the
                        ' first two pieces become LastName and FirstName. "Smith.John" and "Smith
                        ' John" both give Smith and John, and "Ann Lee Roe" gives Ann and Lee. A
                        ' name with none of these separators fills both parts.
                        If sData(0) = "" Then
                            recPtInfo(j).LastName = recPtInfo(j).KarteNO
                            recPtInfo(j).FirstName = recPtInfo(j).KarteNO
                        Else
                            sNames = Split(sData(0), ".")
                            If UBound(sNames) > 0 Then
                                recPtInfo(j).LastName = sNames(0)
                                recPtInfo(j).FirstName = sNames(1)
                            Else
                                sNames = Split(sData(0), " ")
                                If UBound(sNames) > 0 Then
                                    recPtInfo(j).LastName = sNames(0)
                                    recPtInfo(j).FirstName = sNames(1)
                                Else
                                    sNames = Split(sData(0), "　")
                                    If UBound(sNames) > 0 Then
                                        recPtInfo(j).LastName = sNames(0)
                                        recPtInfo(j).FirstName = sNames(1)
                                    Else
                                        recPtInfo(j).LastName = sData(0)
                                        recPtInfo(j).FirstName = sData(0)
                                    End If
                                End If
                            End If
                        End If
                        ' Sex text "M" gives 1, "F" or "W" gives 2, and anything else gives 0.
                        ' DrPro2CSV writes these codes as M, W and None.
                        sData(1) = Replace(sData(1), """", "", 1, -1, CompareMethod.Binary)
                        Select Case sData(1)
                            Case "M"
                                recPtInfo(j).Sex = 1
                            Case "F", "W"
                                recPtInfo(j).Sex = 2
                            Case Else
                                recPtInfo(j).Sex = 0
                        End Select
                        sData(2) = Replace(sData(2), """", "", 1, -1, CompareMethod.Binary)
                        ' This layout stores only an age, so the birthday is set to now minus that
                        ' many years; age 45 gives today's date 45 years back. An empty or
                        ' non-numeric age leaves the birthday at now.
                        If sData(2) = "" Or IsNumeric(sData(2)) = False Then
                            recPtInfo(j).Birthday = Now
                        Else
                            recPtInfo(j).Birthday = DateAdd(DateInterval.Year, -1 * Val(sData(2)), Now)
                        End If
                        ' Fields this layout does not carry are set to empty text or zero before
                        ' the record is written.
                        recPtInfo(j).Address = ""                     'ADD.2013.12.05
                        recPtInfo(j).Phone = ""                       'ADD.2013.12.05
                        recPtInfo(j).Email = ""
                        recPtInfo(j).Height = CType(0, String)       'ADD.2007.07.10
                        recPtInfo(j).Weight = CType(0, String)       'ADD.2007.07.10
                        recPtInfo(j).Ssn = ""                         'ADD.2013.12.05
                        recPtInfo(j).Medicare = ""                    'ADD.2013.12.05
                        recPtInfo(j).Insurance = ""                   'ADD.2013.12.05
                        recPtInfo(j).Doctor = ""                   'ADD.2013.12.05
                        recPtInfo(j).Medications = ""
                        recPtInfo(j).Comments1 = ""               'ADD.2013.12.05
                        recPtInfo(j).Comments2 = ""
                        recPtInfo(j).Exclude = True               'ADD.2013.12.05
                    Case 3
                        ' The line at index 3 holds the sleep time first and the wake time second,
                        ' as DrPro2CSV writes them, so BedTime takes column 0 and RiseTime column
                        ' 1.
                        strLine = Replace(strLine, """", "", 1, -1, CompareMethod.Binary)
                        sData = Split(strLine, ",")

                        '就寝時刻及び起床時刻入力
                        j = 0

                        aryMeasMain(j).BedTime = sData(0)  'ADD.2013.12.05
                        aryMeasMain(j).RiseTime = sData(1)  'ADD.2013.12.05
                    Case 4 ' 測定タイプデータのセット
                        ' The heading line decides which side the rows carry: SYS(K) alone, SYS(O)
                        ' alone, or both. If neither appears, rows still get a date and DataID but
                        ' no values, and KorO keeps its default.
                        nMeasK = IIf(InStr(strLine, "SYS(K)") = 0, False, True)
                        nMeasO = IIf(InStr(strLine, "SYS(O)") = 0, False, True)
                    Case Is >= 5 ' 測定値のセット
                        ' Quotes are removed from the whole line before splitting on commas, so
                        ' the quoted date and time cells parse.
                        strLine = Replace(strLine, """", "", 1, -1, CompareMethod.Binary)
                        sData = Split(strLine, ",")
                        ReDim Preserve nMeas1(nMeasCnt)
                        ReDim Preserve aryMeasSub(nMeasCnt)
                        nMeas1(nMeasCnt) = nMeasCnt + 1

                        '＊表示結果の入力.
                        aryMeasSub(nMeasCnt).MeasDateTime = ChgDateFormatToDate2(sData(0) & " " & sData(1) & ":00", sLang, sArea, False)

                        If nMeasK = True And nMeasO = False Then
                            ' For one side, columns 2-4 give systolic, diastolic and pulse (empty
                            ' text counts as 0), column 5 the error code and column 6 the exclude
                            ' flag. KPp is systolic minus diastolic, so 130 and 85 give 45. The
                            ' row is excluded when column 5 or 6 is non-zero.
                            aryMeasSub(nMeasCnt).KSys = IIf(sData(2).Trim = "", 0, Val(sData(2)))
                            aryMeasSub(nMeasCnt).KDia = IIf(sData(3).Trim = "", 0, Val(sData(3)))
                            aryMeasSub(nMeasCnt).KPul = IIf(sData(4).Trim = "", 0, Val(sData(4)))
                            aryMeasSub(nMeasCnt).KPp = aryMeasSub(nMeasCnt).KSys - aryMeasSub(nMeasCnt).KDia
                            aryMeasSub(nMeasCnt).KError = sData(5)
                            aryMeasSub(nMeasCnt).Exclude = (IIf(Val(sData(5)) = 0 And Val(sData(6)) = 0, False, True))
                            aryMeasSub(nMeasCnt).Comment = GetErrText(CInt(Val(aryMeasSub(nMeasCnt).KError)))
                            aryMeasSub(nMeasCnt).KorO = 1
                        ElseIf nMeasK = False And nMeasO = True Then
                            aryMeasSub(nMeasCnt).OSys = IIf(sData(2).Trim = "", 0, Val(sData(2)))
                            aryMeasSub(nMeasCnt).ODia = IIf(sData(3).Trim = "", 0, Val(sData(3)))
                            aryMeasSub(nMeasCnt).OPul = IIf(sData(4).Trim = "", 0, Val(sData(4)))
                            aryMeasSub(nMeasCnt).OPp = aryMeasSub(nMeasCnt).OSys - aryMeasSub(nMeasCnt).ODia
                            aryMeasSub(nMeasCnt).OError = sData(5)
                            aryMeasSub(nMeasCnt).Exclude = (IIf(Val(sData(5)) = 0 And Val(sData(6)) = 0, False, True))
                            aryMeasSub(nMeasCnt).Comment = GetErrText(CInt(Val(aryMeasSub(nMeasCnt).OError)))
                            aryMeasSub(nMeasCnt).KorO = 2
                        ElseIf nMeasK And nMeasO = True Then

                            ' For both sides, K takes columns 2-6 and O takes columns 7-11 in the
                            ' same order. The row is excluded if either error column or either
                            ' exclude column is non-zero, and its comment comes from the O error.
                            aryMeasSub(nMeasCnt).KSys = IIf(sData(2).Trim = "", 0, Val(sData(2)))
                            aryMeasSub(nMeasCnt).KDia = IIf(sData(3).Trim = "", 0, Val(sData(3)))
                            aryMeasSub(nMeasCnt).KPul = IIf(sData(4).Trim = "", 0, Val(sData(4)))
                            aryMeasSub(nMeasCnt).KPp = aryMeasSub(nMeasCnt).KSys - aryMeasSub(nMeasCnt).KDia
                            aryMeasSub(nMeasCnt).KError = sData(5)

                            aryMeasSub(nMeasCnt).OSys = IIf(sData(7).Trim = "", 0, Val(sData(7)))
                            aryMeasSub(nMeasCnt).ODia = IIf(sData(8).Trim = "", 0, Val(sData(8)))
                            aryMeasSub(nMeasCnt).OPul = IIf(sData(9).Trim = "", 0, Val(sData(9)))
                            aryMeasSub(nMeasCnt).OPp = aryMeasSub(nMeasCnt).OSys - aryMeasSub(nMeasCnt).ODia
                            aryMeasSub(nMeasCnt).OError = sData(10)

                            aryMeasSub(nMeasCnt).Exclude = (IIf(Val(sData(5)) = 0 And _
                                                               Val(sData(6)) = 0 And _
                                                               Val(sData(10)) = 0 And _
                                                               Val(sData(11)) = 0, False, True))

                            aryMeasSub(nMeasCnt).Comment = GetErrText(CInt(Val(aryMeasSub(nMeasCnt).OError)))
                            aryMeasSub(nMeasCnt).KorO = 3
                        End If

                        aryMeasSub(nMeasCnt).DataID = ""

                        nKorO = aryMeasSub(nMeasCnt).KorO
                        nMeasCnt += 1
                End Select
                i += 1
            Loop

            '*****
            '*読み込みが終わったらデータベースへセットする。*****
            '*
            sWhere = "WHERE KarteNO = '" & Replace(recPtInfo(0).KarteNO, "'", "''") & "'"

            '検索
            If objDB.Patient.GetData(sWhere, recPtInfo2, recPtInfoCnt, "") = False Then
                Return False
            End If

            ' Insert when no patient has this KarteNO; otherwise update from the record parsed at
            ' index 1.
            If recPtInfoCnt = 0 Then
                If objDB.Patient.InsertRecord(recPtInfo(0), "") = False Then
                    Return False
                End If
            Else
                If objDB.Patient.UpdateRecord(recPtInfo(0), "") = False Then
                    Return False
                End If
            End If

            '検索
            If objDB.Patient.GetData(sWhere, recPtInfo2, recPtInfoCnt, "") = False Then
                Return False
            End If

            ' recPtInfo2 now holds the stored patient, so its ID drives the unselect step and the
            ' new header. recPtInfo keeps the parsed names for the returned sPtName.
            If objDB.ExecuteFreeSQL("UPDATE MeasMain SET LastSelected = False , DataSelected = False WHERE PatientID = " & recPtInfo2(0).ID, sErrText) = False Then
                MsgBox(sErrText, MsgBoxStyle.Critical, rm.GetString("C4"))
                Return False
            End If

            j = 0
            aryMeasMain(j).PatientID = recPtInfo2(0).ID
            aryMeasMain(j).MeasDateTime = Now
            aryMeasMain(j).ModeCSV = "2C"

            ' StartAll drops the first row's minutes and seconds, so a first row at 22:15:00 gives
            ' 22:00:00.
            aryMeasMain(j).StartAll = DateAdd(Microsoft.VisualBasic.DateInterval.Minute, -aryMeasSub(0).MeasDateTime.Minute, aryMeasSub(0).MeasDateTime)
            aryMeasMain(j).StartAll = DateAdd(Microsoft.VisualBasic.DateInterval.Second, -aryMeasSub(0).MeasDateTime.Second, aryMeasMain(j).StartAll)
            aryMeasMain(j).StartPart = aryMeasMain(j).StartAll
            retDate = aryMeasSub(UBound(aryMeasSub)).MeasDateTime
            If Minute(retDate) <> 0 Or Second(retDate) <> 0 Then
                retDate = DateAdd(Microsoft.VisualBasic.DateInterval.Hour, 1, retDate)
                retDate = DateAdd(Microsoft.VisualBasic.DateInterval.Minute, -retDate.Minute, retDate)
                retDate = DateAdd(Microsoft.VisualBasic.DateInterval.Second, -retDate.Second, retDate)
            End If
            ' PeriodAll is the hour count to the rounded-up end, plus one when the last row falls
            ' on a full hour. A run from 22:15 to 06:30 the next day gives 22:00 to 07:00, which
            ' is 9 hours; ending at 06:00 instead gives 8 + 1 = 9.
            aryMeasMain(j).PeriodAll = DateDiff(Microsoft.VisualBasic.DateInterval.Hour, aryMeasMain(j).StartAll, retDate)
            If aryMeasSub(UBound(aryMeasSub)).MeasDateTime.Minute = 0 Then
                aryMeasMain(j).PeriodAll += 1
            End If
            aryMeasMain(j).PeriodPart = 1
            ' Only this new header is marked selected, since the earlier ones were unselected
            ' above.
            aryMeasMain(j).DataSelected = True
            aryMeasMain(j).CreateUserName = LoginName

            If objDB.MeasMain.InsertRecord(aryMeasMain(0), "") = False Then
                Return False
            End If

            sWhere = "WHERE PatientID = " & aryMeasMain(0).PatientID & "  AND MeasDateTime = #" & ChgDateFormat(aryMeasMain(0).MeasDateTime, True) & "#" '検索条件
            If objDB.MeasMain.GetData(sWhere, aryMeasMain, recPtInfoCnt, "") = False Then
                Return False
            End If

            For i = 0 To aryMeasSub.Length - 1
                aryMeasSub(i).MeasureID = aryMeasMain(0).ID
            Next i
            If objDB.MeasSub.PutData(aryMeasSub, "") = False Then
                Return False
            End If

            Select Case sLang
                Case "ja", "zh"
                    sPtName = recPtInfo(0).LastName & " " & recPtInfo(0).FirstName
                Case Else
                    sPtName = recPtInfo(0).FirstName & " " & recPtInfo(0).LastName
            End Select

            Return True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, rm.GetString("C4"))
            Return False
        Finally
            FileClose(fs)
        End Try
    End Function

    '**********************************************************************
    '*  Title   : ファイルインポート(EvtaLia csv file Ver.1.1)
    '*  Date    : 2009/9/
    '*  Comment :
    '*  Arg     : sFileName : Input : ファイル名
    '*          : sPatientID : Input : 患者ID
    '*          : sPtName : Output : 患者名
    '**********************************************************************
    Private Function ImportFileCsvV3(ByVal sFileName As String, ByVal sPatientID As String, ByRef sPtName As String) As Boolean
        ' Reads the EvtaLia CSV that DrPro3CSV writes, routing lines by 0-based index. Index 2
        ' holds patient data and times; index 4 holds device, language and contact details; every
        ' line from 6 on holds one measurement with both sides; 0, 1, 3 and 5 are headings. Unlike
        ' the V2 reader, the file itself supplies KarteNO, birth date, MAP and DP values, event
        ' codes and the exclude flag. The database steps match the other readers, with ModeCSV
        ' "3C".
        Dim fs As Integer
        Dim strLine As String
        Dim sData() As String
        Dim i As Integer
        Dim j As Integer
        Dim nMeasCnt As Integer

        Dim nFolderID As Integer
        Dim nFolderCnt As Long
        Dim sErrText As String

        Dim aryMeasMain(0) As ControlDB.clsMeasMain.tMeasMain
        Dim recPtInfo(0) As ControlDB.clsPatient.tPatient
        Dim aryPatient() As ControlDB.clsPatient.tPatient
        Dim aryMeasSub() As ControlDB.clsMeasSub.tMeasSub

        Dim recPtInfoCnt As Integer
        Dim recPtInfo2() As ControlDB.clsPatient.tPatient
        Dim retDate As DateTime

        Dim sWhere As String
        Dim nLang As Integer
        Dim sSex As String


        Const PP_INFO_PTD As String = "WHERE ID = "

        Try

            ' Same folder or existing-patient choice as the other two readers.
            If sPatientID = "" Then
                '読込データ用のフォルダー名を決定する.
                If objDB.Folder.CreateRecordSet("WHERE ParentID = 0", "") = False Then
                    Return False
                End If
                Do While (objDB.Folder.Read(""))
                    nFolderID = objDB.Folder.ID
                Loop
                objDB.Folder.CloseReader("")
            Else
                If objDB.Patient.GetData(PP_INFO_PTD & Val(sPatientID), aryPatient, nFolderCnt, sErrText) = False Then
                    Return False
                End If
                If nFolderCnt <> 1 Then
                    Return False
                End If
            End If

            fs = FreeFile()
            FileOpen(fs, sFileName, OpenMode.Input, OpenAccess.Read, OpenShare.LockRead)
            Do Until EOF(fs)
                'ファイル内のデータを１行読む(ただしCR部分は除く).
                strLine = LineInput(fs)
                Select Case i
                    Case 2  '患者データのセット
                        sData = Split(strLine, ",")

                        j = 0

                        If sPatientID = "" Then
                            ' For a new patient, KarteNO is column 0 cut to 20 characters. For an
                            ' existing one, the looked-up KarteNO and FolderID are used instead of
                            ' the file's.
                            recPtInfo(j).KarteNO = Mid(sData(0), 1, 20)
                            recPtInfo(j).FolderID = nFolderID
                        Else
                            recPtInfo(j).KarteNO = aryPatient(0).KarteNO
                            recPtInfo(j).FolderID = aryPatient(0).FolderID
                        End If


                        ' Columns are taken exactly as written, without quote stripping, since
                        ' DrPro3CSV writes no quotes.
                        recPtInfo(j).LastName = sData(1)
                        recPtInfo(j).FirstName = sData(2)
                        sSex = sData(3)
                        Select Case sSex
                            Case "M"
                                recPtInfo(j).Sex = 1
                            Case "F", "W"
                                recPtInfo(j).Sex = 2
                            Case Else
                                recPtInfo(j).Sex = 0
                        End Select
                        ' The birth date text is parsed with the same sLang and sArea that
                        ' DrPro3CSV used to format it.
                        recPtInfo(j).Birthday = ChgDateFormatToDate2(sData(4), sLang, sArea, True) 'ADD.2013.12.05
                        recPtInfo(j).Ssn = ""                         'ADD.2013.12.05
                        recPtInfo(j).Medicare = ""                    'ADD.2013.12.05
                        recPtInfo(j).Comments1 = ""               'ADD.2013.12.05
                        recPtInfo(j).Comments2 = ""
                        ' Column 5 is the wake time and column 6 the bed time, following the order
                        ' of DrPro3CSV's heading.
                        aryMeasMain(j).RiseTime = sData(5) 'ADD.2013.12.05
                        aryMeasMain(j).BedTime = sData(6)  'ADD.2013.12.05
                    Case 4 ' 測定タイプデータのセット
                        sData = Split(strLine, ",")

                        ' The Lang field must contain the language as the export writes it: sLang,
                        ' with "-" and sArea when sArea is set, e.g. "en-US". Otherwise the file is
                        ' rejected before anything is written to the database.
                        nLang = InStr(sData(1), sLang & IIf(sArea <> "", "-" & sArea, ""))
                        If nLang = 0 Then
                            Dim sBaseText As String
                            Dim sBaseCaption As String
                            sBaseText = rm.GetString("M1103")
                            sBaseCaption = rm.GetString("C2")
                            MsgBox(sBaseText, MsgBoxStyle.Exclamation, sBaseCaption)
                            Return False
                        End If

                        ' Height and Weight receive the text of columns 3 and 4 as written.
                        j = 0

                        recPtInfo(j).Height = sData(3)
                        recPtInfo(j).Weight = sData(4)
                        recPtInfo(j).Address = sData(5)
                        recPtInfo(j).Phone = sData(6)
                        recPtInfo(j).Insurance = sData(7)
                        recPtInfo(j).Email = sData(8)
                        recPtInfo(j).Doctor = sData(9)
                        recPtInfo(j).Exclude = True

                        ' The device name and recorder ID go into the header that is inserted
                        ' after the loop.
                        aryMeasMain(j).MeasMach = sData(0)
                        aryMeasMain(j).RecorderID = sData(2)
                    Case Is >= 6 ' 測定値のセット
                        sData = Split(strLine, ",")

                        '配列に転送
                        ReDim Preserve aryMeasSub(nMeasCnt)

                        ' Column 0, the row number, is ignored. Columns 1 and 2 are date and time,
                        ' 3-10 the K values with error and event code, 11-18 the same for O, and
                        ' 19 the exclude flag, matching DrPro3CSV's heading. Empty numeric cells
                        ' become 0 and empty error cells stay "".
                        aryMeasSub(nMeasCnt).MeasDateTime = ChgDateFormatToDate2(sData(1) & " " & sData(2) & ":00", sLang, sArea, False)
                        aryMeasSub(nMeasCnt).KSys = IIf(sData(3).Trim = "", 0, Val(sData(3)))
                        aryMeasSub(nMeasCnt).KMap = IIf(sData(4).Trim = "", 0, Val(sData(4)))
                        aryMeasSub(nMeasCnt).KDia = IIf(sData(5).Trim = "", 0, Val(sData(5)))
                        aryMeasSub(nMeasCnt).KPp = IIf(sData(6).Trim = "", 0, Val(sData(6)))
                        aryMeasSub(nMeasCnt).KPul = IIf(sData(7).Trim = "", 0, Val(sData(7)))
                        aryMeasSub(nMeasCnt).KDP = IIf(sData(8).Trim = "", 0, Val(sData(8)))       'ADD.2007.07.10
                        aryMeasSub(nMeasCnt).KError = IIf(sData(9).Trim = "", "", sData(9))
                        aryMeasSub(nMeasCnt).KEcode = IIf(sData(10).Trim = "", 0, sData(10))
                        aryMeasSub(nMeasCnt).OSys = IIf(sData(11).Trim = "", 0, Val(sData(11)))
                        aryMeasSub(nMeasCnt).OMap = IIf(sData(12).Trim = "", 0, Val(sData(12)))
                        aryMeasSub(nMeasCnt).ODia = IIf(sData(13).Trim = "", 0, Val(sData(13)))
                        aryMeasSub(nMeasCnt).OPp = IIf(sData(14).Trim = "", 0, Val(sData(14)))
                        aryMeasSub(nMeasCnt).OPul = IIf(sData(15).Trim = "", 0, Val(sData(15)))
                        aryMeasSub(nMeasCnt).ODP = IIf(sData(16).Trim = "", 0, Val(sData(16)))    'ADD.2007.07.10
                        aryMeasSub(nMeasCnt).OError = IIf(sData(17).Trim = "", "", sData(17))
                        aryMeasSub(nMeasCnt).OEcode = IIf(sData(18).Trim = "", 0, sData(18))
                        ' The exclude column holds "1" or "0" as DrPro3CSV writes it; an empty
                        ' cell counts as not excluded.
                        aryMeasSub(nMeasCnt).Exclude = IIf(sData(19).Trim = "", 0, sData(19))
                        ' KorO follows which systolic cells are filled: both give 3, O only 2, K
                        ' only 1. When both are empty, the error and event cells decide in the
                        ' same way. If all four of those are empty too, no branch matches and KorO
                        ' keeps its default. The comment uses the O error except in the K-only
                        ' cases.
                        If sData(3).Trim <> "" And sData(11).Trim <> "" Then
                            aryMeasSub(nMeasCnt).Comment = GetErrText(CInt(Val(aryMeasSub(nMeasCnt).OError)))
                            aryMeasSub(nMeasCnt).KorO = 3
                        ElseIf sData(3).Trim = "" And sData(11).Trim <> "" Then
                            aryMeasSub(nMeasCnt).Comment = GetErrText(CInt(Val(aryMeasSub(nMeasCnt).OError)))
                            aryMeasSub(nMeasCnt).KorO = 2
                        ElseIf sData(3).Trim <> "" And sData(11).Trim = "" Then
                            aryMeasSub(nMeasCnt).Comment = GetErrText(CInt(Val(aryMeasSub(nMeasCnt).KError)))
                            aryMeasSub(nMeasCnt).KorO = 1
                        ElseIf sData(3).Trim = "" And sData(11).Trim = "" Then
                            If (sData(9) <> "" Or sData(10) <> "") And (sData(17) = "" And sData(18) = "") Then
                                aryMeasSub(nMeasCnt).Comment = GetErrText(CInt(Val(aryMeasSub(nMeasCnt).KError)))
                                aryMeasSub(nMeasCnt).KorO = 1
                            End If
                            If sData(9) = "" And sData(10) = "" And (sData(17) <> "" Or sData(18) <> "") Then
                                aryMeasSub(nMeasCnt).Comment = GetErrText(CInt(Val(aryMeasSub(nMeasCnt).OError)))
                                aryMeasSub(nMeasCnt).KorO = 2
                            End If
                            If (sData(9) <> "" Or sData(10) <> "") And (sData(17) <> "" Or sData(18) <> "") Then
                                aryMeasSub(nMeasCnt).Comment = GetErrText(CInt(Val(aryMeasSub(nMeasCnt).OError)))
                                aryMeasSub(nMeasCnt).KorO = 3
                            End If
                        End If
                        aryMeasSub(nMeasCnt).DataID = ""
                        nMeasCnt += 1
                End Select
                i += 1
            Loop

            '*****
            '*読み込みが終わったらデータベースへセットする。*****
            '*
            sWhere = "WHERE KarteNO = '" & Replace(recPtInfo(0).KarteNO, "'", "''") & "'"

            '検索
            If objDB.Patient.GetData(sWhere, recPtInfo2, recPtInfoCnt, "") = False Then
                Return False
            End If

            If recPtInfoCnt = 0 Then
                If objDB.Patient.InsertRecord(recPtInfo(0), "") = False Then
                    Return False
                End If
            Else
                If objDB.Patient.UpdateRecord(recPtInfo(0), "") = False Then
                    Return False
                End If
            End If

            '検索
            If objDB.Patient.GetData(sWhere, recPtInfo2, recPtInfoCnt, "") = False Then
                Return False
            End If

            If objDB.ExecuteFreeSQL("UPDATE MeasMain SET LastSelected = False , DataSelected = False WHERE PatientID = " & recPtInfo2(0).ID, sErrText) = False Then
                MsgBox(sErrText, MsgBoxStyle.Critical, rm.GetString("C4"))
                Return False
            End If

            j = 0
            aryMeasMain(j).PatientID = recPtInfo2(0).ID
            aryMeasMain(j).MeasDateTime = Now
            aryMeasMain(j).MeasMach = aryMeasMain(0).MeasMach
            aryMeasMain(j).ModeCSV = "3C"

            aryMeasMain(j).StartAll = DateAdd(Microsoft.VisualBasic.DateInterval.Minute, -aryMeasSub(0).MeasDateTime.Minute, aryMeasSub(0).MeasDateTime)
            aryMeasMain(j).StartAll = DateAdd(Microsoft.VisualBasic.DateInterval.Second, -aryMeasSub(0).MeasDateTime.Second, aryMeasMain(j).StartAll)
            aryMeasMain(j).StartPart = aryMeasMain(j).StartAll
            retDate = aryMeasSub(UBound(aryMeasSub)).MeasDateTime
            If Minute(retDate) <> 0 Or Second(retDate) <> 0 Then
                retDate = DateAdd(Microsoft.VisualBasic.DateInterval.Hour, 1, retDate)
                retDate = DateAdd(Microsoft.VisualBasic.DateInterval.Minute, -retDate.Minute, retDate)
                retDate = DateAdd(Microsoft.VisualBasic.DateInterval.Second, -retDate.Second, retDate)
            End If
            aryMeasMain(j).PeriodAll = DateDiff(Microsoft.VisualBasic.DateInterval.Hour, aryMeasMain(j).StartAll, retDate)
            ' As in the V2 CSV reader, a last row on a full hour adds one to PeriodAll.
            If aryMeasSub(UBound(aryMeasSub)).MeasDateTime.Minute = 0 Then
                aryMeasMain(j).PeriodAll += 1
            End If
            aryMeasMain(j).PeriodPart = 1
            aryMeasMain(j).DataSelected = True
            aryMeasMain(j).CreateUserName = LoginName

            If objDB.MeasMain.InsertRecord(aryMeasMain(0), "") = False Then
                Return False
            End If

            sWhere = "WHERE PatientID = " & aryMeasMain(0).PatientID & "  AND MeasDateTime = #" & ChgDateFormat(aryMeasMain(0).MeasDateTime, True) & "#" '検索条件
            If objDB.MeasMain.GetData(sWhere, aryMeasMain, recPtInfoCnt, "") = False Then
                Return False
            End If

            For i = 0 To aryMeasSub.Length - 1
                aryMeasSub(i).MeasureID = aryMeasMain(0).ID
            Next i
            If objDB.MeasSub.PutData(aryMeasSub, "") = False Then
                Return False
            End If

            Select Case sLang
                Case "ja", "zh"
                    sPtName = recPtInfo(0).LastName & " " & recPtInfo(0).FirstName
                Case Else
                    sPtName = recPtInfo(0).FirstName & " " & recPtInfo(0).LastName
            End Select

            Return True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, rm.GetString("C4"))
            Return False
        Finally
            FileClose(fs)
        End Try
    End Function

    '**********************************************************************
    '*  Title   : ファイルエクスポート
    '*  Date    : 2008/6/26
    '*  Comment :
    '*  Arg     : sKaretNo : カルテNO
    '*          : nFormatMode : エクスポートモード
    '*          : MeasMainID1 : 測定開始時間用ID
    '*          : MeasMainID2 : 測定終了時間用用ID()
    '**********************************************************************
    Public Function ExportsFile(ByVal sKaretNo As String, ByVal nFormatMode As Integer, ByVal MeasMainID1 As Long, Optional ByVal MeasMainID2 As Long = -1) As Integer
        ' Exports the measurements of one patient, found by KarteNO, for one or two MeasMain
        ' records; MeasMainID2 = -1 means only the first. The dialog runs before the writers
        ' because each of them reads SaveFileDialog.FileName. Returns _NG when a writer reports
        ' failure or the outer Catch runs.
        Dim fs As Integer

        Try
            ' Mode 1 writes one EvtaLia CSV. Mode 2 writes a DrPro2 CSV and a DrPro2 DAT with the
            ' same base name as the chosen file. Any other mode writes nothing.
            Select Case nFormatMode
                Case 1
                    Select Case sLang
                        Case "ja"
                            SaveFileDialog.Filter = "CSVファイル(*.csv)|*.csv"
                        Case Else
                            SaveFileDialog.Filter = "CSV file(*.csv)|*.csv"
                    End Select

                Case 2
                    Select Case sLang
                        Case "ja"
                            SaveFileDialog.Filter = "CSV/DATファイル(*.csv/*.dat)|*.csv;*.dat"
                        Case Else
                            SaveFileDialog.Filter = "CSV/DAT file(*.csv/*.dat)|*.csv;*.dat"
                    End Select
            End Select

            ' On Cancel, Exit Try skips the writers and the function ends without a Return, so the
            ' Integer result stays 0, the same value as _OK.
            If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Try
            End If

            Try
                Select Case nFormatMode
                    Case 1
                        If DrPro3CSV(sKaretNo, MeasMainID1, MeasMainID2) = False Then
                            Return _NG
                        End If

                    Case 2
                        ' The CSV is written before the DAT. If the CSV fails, no DAT is written;
                        ' if the DAT fails, the finished CSV stays on disk.
                        If DrPro2CSV(sKaretNo, MeasMainID1, MeasMainID2) = False Then
                            Return _NG
                        End If
                        If DrPro2DAT(sKaretNo, MeasMainID1, MeasMainID2) = False Then
                            Return _NG
                        End If

                End Select

                Return _OK

            Catch ex As Exception
                ' This handler shows the error without returning, so after it the function also
                ' ends with 0.
                MsgBox("clsFileIO:ExportsFile:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
            Finally
                FileClose(fs)
            End Try

        Catch ex As Exception
            MsgBox("clsFileIO:ExportsFile:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
            Return _NG
        End Try
    End Function

    '**********************************************************************
    '*  Title   : EvtaLia CSVエクスポート
    '*  Date    : 2008/6/26
    '*  Comment : 
    '*  Arg     : sKaretNo : カルテNO
    '*          : MeasMainID1 : 測定開始時間用ID
    '*          : MeasMainID2 : 測定終了時間用用ID()
    '**********************************************************************
    Private Function DrPro3CSV(ByVal sKaretNo As String, ByVal MeasMainID1 As Long, Optional ByVal MeasMainID2 As Long = -1) As Boolean
        ' Writes the EvtaLia CSV that ImportFileCsvV3 reads: the marker line, a heading and the
        ' patient line, a heading and the device line, the column heading, then one line per
        ' MeasSub row. With two MeasMain records, times and device come from the earlier one by
        ' MeasDateTime, and the rows of both follow in ID order.
        Dim aryMeasMain() As ControlDB.clsMeasMain.tMeasMain
        Dim aryMeasSub() As ControlDB.clsMeasSub.tMeasSub
        Dim aryPatient() As ControlDB.clsPatient.tPatient
        Dim nPtCnt As Integer
        Dim nRetCnt As Long
        Dim sWhere As String
        Dim fs As Integer
        Dim sFileName As String
        Dim sOutText As String
        Dim sStrSex As String

        Try

            'ExportFile用患者情報選択
            sWhere = "WHERE KarteNO = '" & Replace(sKaretNo, "'", "''") & "'"
            With objDB.Patient
                If .GetData(sWhere, aryPatient, nRetCnt, "") = False Then
                    Return False
                End If
            End With
            ' An unknown KarteNO, or no matching MeasMain record, returns False before any file is
            ' created.
            If nRetCnt = 0 Then
                Return False
            End If

            'MeasMainテーブルからデータ選択
            sWhere = "WHERE ID = " & MeasMainID1.ToString
            If MeasMainID2 <> -1 Then
                sWhere &= " OR ID = " & MeasMainID2.ToString
            End If

            sWhere &= " ORDER BY MeasDateTime"

            With objDB.MeasMain
                If .GetData(sWhere, aryMeasMain, nRetCnt, "") = False Then
                    Return False
                End If
            End With
            If (nRetCnt = 0) Then
                Return False
            End If

            ' Output mode creates the chosen file or overwrites it.
            sFileName = SaveFileDialog.FileName
            fs = FreeFile()
            FileOpen(fs, sFileName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)

            'ヘッダー出力
            sOutText = "EvtaLia"
            ' The first line must contain EvtaLia, because CSVImportsFile uses it to send the file
            ' to ImportFileCsvV3.
            PrintLine(fs, sOutText)

            sOutText = "KarteNo,LastName,FirstName,Sex,Date of birth,WakeTime,BedTime"

            PrintLine(fs, sOutText)

            nPtCnt = 0
            ' Sex codes 0, 1 and 2 are written as None, M and W, which ImportFileCsvV3 maps back
            ' to 0, 2 and 1 in that order. Any other code leaves sStrSex empty.
            If aryPatient(nPtCnt).Sex = 0 Then
                sStrSex = "None"
            ElseIf aryPatient(nPtCnt).Sex = 1 Then
                sStrSex = "M"
            ElseIf aryPatient(nPtCnt).Sex = 2 Then
                sStrSex = "W"
            End If
            sOutText = _
                aryPatient(nPtCnt).KarteNO & "," & _
                aryPatient(nPtCnt).LastName & "," & _
                aryPatient(nPtCnt).FirstName & "," & _
                sStrSex & "," & _
                 ChgDateFormatToStringForFile(aryPatient(nPtCnt).Birthday, sLang, sArea, False, False, False) & "," & _
                 aryMeasMain(0).RiseTime & "," & _
                 aryMeasMain(0).BedTime


            PrintLine(fs, sOutText)

            sOutText = "Device,Lang,RecorderID,Height,Weight,Address,Telephone,Insurance,E-mail,Ref.Physician"
            PrintLine(fs, sOutText)

            ' Lang is written as sLang, followed by "-" and sArea when sArea is set; "en" with
            ' "US" gives "en-US". ImportFileCsvV3 rejects a file whose Lang cell does not contain
            ' this text.
            sOutText = aryMeasMain(0).MeasMach & "," & sLang & IIf(sArea <> "", "-" & sArea, "") & "," & aryMeasMain(0).RecorderID & "," & _
                       aryPatient(nPtCnt).Height & "," & _
                       aryPatient(nPtCnt).Weight & "," & _
                       aryPatient(nPtCnt).Address & "," & _
                       aryPatient(nPtCnt).Phone & "," & _
                       aryPatient(nPtCnt).Insurance & "," & _
                       aryPatient(nPtCnt).Email & "," & _
                       aryPatient(nPtCnt).Doctor

            PrintLine(fs, sOutText)

            sOutText = "No,DATE,TIME,SYS(K),MAP(K),DIA(K),SYSDIA(K),PUL(K),DP(K),ERR(K),Event(K),SYS(O),MAP(O),DIA(O),SYSDIA(O),PUL(O),DP(O),ERR(O),Event(O),EXC"

            PrintLine(fs, sOutText)

            'MeasMainIDを基にMeasSubから測定データ選択
            sWhere = "WHERE MeasureID = " & MeasMainID1.ToString

            If MeasMainID2 <> -1 Then
                sWhere &= " OR MeasureID = " & MeasMainID2.ToString
            End If

            sWhere &= " ORDER BY ID"
            With objDB.MeasSub
                If .GetData(sWhere, aryMeasSub, nRetCnt, "") = False Then
                    Return False
                End If
            End With

            ' Rows are numbered from 1 in the first column, which ImportFileCsvV3 skips.
            If nRetCnt > 0 Then
                Dim i As Integer
                Dim j As Integer

                For i = 0 To aryMeasSub.Length - 1
                    j = i

                    ' Each row has 20 cells. KorO 1 writes the K block and leaves the eight O
                    ' cells empty, KorO 2 leaves the eight K cells empty, and KorO 3 writes both.
                    ' The last cell is the exclude flag as 1 or 0.
                    Select Case aryMeasSub(i).KorO
                        Case 1
                            sOutText = i + 1 & "," & _
                                       ChgDateFormatToStringForFile(aryMeasSub(j).MeasDateTime, sLang, sArea, False, False, False) & "," & _
                                       Format(aryMeasSub(j).MeasDateTime, "HH:mm") & ","
                            ' When the error text is non-zero, the six value cells are written
                            ' empty and only the error and event code remain. Error "0" writes
                            ' SYS, MAP, DIA, SYSDIA, PUL and DP, while error "3" writes ",,,,,,".
                            sOutText &= IIf(Val(aryMeasSub(j).KError) = 0, aryMeasSub(j).KSys & "," & _
                                           aryMeasSub(j).KMap & "," & _
                                           aryMeasSub(j).KDia & "," & _
                                           aryMeasSub(j).KPp & "," & _
                                           aryMeasSub(j).KPul & "," & _
                                           aryMeasSub(j).KDP & ",", ",,,,,,") & _
                                           aryMeasSub(j).KError & "," & _
                                           aryMeasSub(j).KEcode & ",,,,,,,,,"

                            sOutText &= IIf(aryMeasSub(j).Exclude = True, "1", "0")

                        Case 2
                            sOutText = i + 1 & "," & _
                                ChgDateFormatToStringForFile(aryMeasSub(j).MeasDateTime, sLang, sArea, False, False, False) & "," & _
                                Format(aryMeasSub(j).MeasDateTime, "HH:mm") & ",,,,,,,,,"

                            sOutText &= IIf(Val(aryMeasSub(j).OError) = 0, aryMeasSub(j).OSys & "," & _
                                           aryMeasSub(j).OMap & "," & _
                                           aryMeasSub(j).ODia & "," & _
                                           aryMeasSub(j).OPp & "," & _
                                           aryMeasSub(j).OPul & "," & _
                                           aryMeasSub(j).ODP & ",", ",,,,,,") & _
                                           aryMeasSub(j).OError & "," & _
                                           aryMeasSub(j).OEcode & "," & _
                                           IIf(aryMeasSub(j).Exclude = True, "1", "0")

                        Case 3
                            sOutText = i + 1 & "," & _
                                ChgDateFormatToStringForFile(aryMeasSub(j).MeasDateTime, sLang, sArea, False, False, False) & "," & _
                                Format(aryMeasSub(j).MeasDateTime, "HH:mm") & ","

                            sOutText &= IIf(Val(aryMeasSub(j).KError) = 0, aryMeasSub(j).KSys & "," & _
                                           aryMeasSub(j).KMap & "," & _
                                           aryMeasSub(j).KDia & "," & _
                                           aryMeasSub(j).KPp & "," & _
                                           aryMeasSub(j).KPul & "," & _
                                           aryMeasSub(j).KDP & ",", ",,,,,,") & _
                                           aryMeasSub(j).KError & "," & _
                                           aryMeasSub(j).KEcode & ","

                            sOutText &= IIf(Val(aryMeasSub(j).OError) = 0, aryMeasSub(j).OSys & "," & _
                                           aryMeasSub(j).OMap & "," & _
                                           aryMeasSub(j).ODia & "," & _
                                           aryMeasSub(j).OPp & "," & _
                                           aryMeasSub(j).OPul & "," & _
                                           aryMeasSub(j).ODP & ",", ",,,,,,") & _
                                           aryMeasSub(j).OError & "," & _
                                           aryMeasSub(j).OEcode & "," & _
                                           IIf(aryMeasSub(j).Exclude = True, "1", "0")
                    End Select

                    PrintLine(fs, sOutText)
                Next
            End If
            'ファイルクローズ
            FileClose(fs)
        Catch ex As Exception
            ' The file is closed in the handler too, since an error skips the normal close above.
            FileClose(fs)
            MsgBox("clsFileIO:DrPro3CSV:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
            Return False
        End Try

        Return True
    End Function

    '**********************************************************************
    '*  Title   : DrPro2 CSVエクスポート
    '*  Date    : 2008/6/26
    '*  Comment : 
    '*  Arg     : sKaretNo : カルテNO
    '*          : MeasMainID1 : 測定開始時間用ID
    '*          : MeasMainID2 : 測定終了時間用用ID()
    '**********************************************************************
    Private Function DrPro2CSV(ByVal sKaretNo As String, ByVal MeasMainID1 As Long, Optional ByVal MeasMainID2 As Long = -1) As Boolean
        ' Writes the quoted CSV that ImportFileCsvV2 reads, to the chosen file's base name with
        ' .csv. The file holds the name/sex/age heading and line, the sleep/wake heading and line,
        ' the column heading, and one line per row. The sides written are set by the stored
        ' GraphStdVal mode, not by each row's KorO.
        Dim aryMeasMain() As ControlDB.clsMeasMain.tMeasMain
        Dim aryMeasSub() As ControlDB.clsMeasSub.tMeasSub
        Dim aryPatient() As ControlDB.clsPatient.tPatient
        Dim nPtCnt As Integer
        Dim sWhere As String
        Dim fs As Integer
        Dim sOutText As String
        Dim sStrSex As String
        Dim sTemp As String
        Dim sErrText As String
        Dim recGraphStdVal As ControlDB.clsGraphStdVal.tGraphStdVal
        Dim cnt As Long


        Try

            '閾値データベースの読込による閾値の取得処理
            If objDB.GraphStdVal.GetData(recGraphStdVal, cnt, sErrText) = False Then
                Return False
            End If
            If cnt = 0 Then
                Return False
            End If

            'ExportFile用患者情報選択
            sWhere = "WHERE KarteNO = '" & Replace(sKaretNo, "'", "''") & "'"
            With objDB.Patient
                If .GetData(sWhere, aryPatient, cnt, "") = False Then
                    Return False
                End If
            End With
            If cnt = 0 Then
                Return False
            End If

            'MeasMainテーブルからデータ選択
            sWhere = "WHERE ID = " & MeasMainID1.ToString
            If MeasMainID2 <> -1 Then
                sWhere &= " OR ID = " & MeasMainID2.ToString
            End If

            sWhere &= " ORDER BY MeasDateTime"

            With objDB.MeasMain
                If .GetData(sWhere, aryMeasMain, cnt, "") = False Then
                    Return False
                End If
            End With
            If (cnt = 0) Then
                Return False
            End If

            ' Whatever extension was chosen in the dialog is replaced by .csv, so "D:\out\A01.dat"
            ' gives "D:\out\A01.csv".
            sTemp = System.IO.Path.GetDirectoryName(SaveFileDialog.FileName) & "\" & _
                    System.IO.Path.GetFileNameWithoutExtension(SaveFileDialog.FileName) & ".csv"

            fs = FreeFile()
            FileOpen(fs, sTemp, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)

            'ヘッダー出力
            sOutText = """PATIENT NAME"",""SEX"",""AGE"""

            PrintLine(fs, sOutText)

            nPtCnt = 0
            If aryPatient(nPtCnt).Sex = 0 Then
                sStrSex = "None"
            ElseIf aryPatient(nPtCnt).Sex = 1 Then
                sStrSex = "M"
            ElseIf aryPatient(nPtCnt).Sex = 2 Then
                sStrSex = "W"
            End If

            ' Name order follows the language, as in the importers. The age is DateDiff in years,
            ' which counts the year boundaries crossed: someone born in December of one year and
            ' exported in January 25 years later gets 25.
            Select Case sLang
                Case "ja", "zh"
                    sOutText = """" & aryPatient(nPtCnt).LastName & " " & _
                    aryPatient(nPtCnt).FirstName & """,""" & _
                    sStrSex & """,""" & _
                     DateDiff(DateInterval.Year, aryPatient(nPtCnt).Birthday, Now) & """"
                Case Else
                    sOutText = """" & aryPatient(nPtCnt).FirstName & " " & _
                    aryPatient(nPtCnt).LastName & """,""" & _
                    sStrSex & """,""" & _
                     DateDiff(DateInterval.Year, aryPatient(nPtCnt).Birthday, Now) & """"
            End Select
            PrintLine(fs, sOutText)

            sOutText = """SLEEP TIME"",""WAKE TIME"""
            PrintLine(fs, sOutText)

            ' BedTime comes first, the order in which ImportFileCsvV2 reads it back.
            sOutText = """" & aryMeasMain(0).BedTime & """,""" & _
                            aryMeasMain(0).RiseTime & """"

            PrintLine(fs, sOutText)

            ' ImportFileCsvV2 searches these headings for SYS(K) and SYS(O) to decide which
            ' columns the rows carry.
            Select Case recGraphStdVal.ModeKorO
                Case 1
                    sOutText = """DATE"",""TIME"",""SYS(O)"",""DIA(O)"",""PUL(O)"",""ERR(O)"",""EXC(O)"""
                Case 3
                    sOutText = """DATE"",""TIME"",""SYS(K)"",""DIA(K)"",""PUL(K)"",""ERR(K)"",""EXC(K)"""
                Case 2, 4
                    sOutText = """DATE"",""TIME"",""SYS(K)"",""DIA(K)"",""PUL(K)"",""ERR(K)"",""EXC(K)"",""SYS(O)"",""DIA(O)"",""PUL(O)"",""ERR(O)"",""EXC(O)"""
            End Select
            PrintLine(fs, sOutText)

            'MeasMainIDを基にMeasSubから測定データ選択
            sWhere = "WHERE MeasureID = " & MeasMainID1.ToString

            If MeasMainID2 <> -1 Then
                sWhere &= " OR MeasureID = " & MeasMainID2.ToString
            End If

            sWhere &= " ORDER BY ID"
            With objDB.MeasSub
                If .GetData(sWhere, aryMeasSub, cnt, "") = False Then
                    Return False
                End If
            End With

            If cnt > 0 Then
                Dim i As Integer
                Dim j As Integer

                For i = 0 To aryMeasSub.Length - 1
                    j = i
                    Select Case recGraphStdVal.ModeKorO
                        Case 1
                            ' A row with a non-zero error keeps only date, time, error code and
                            ' exclude flag, leaving the three value cells empty; otherwise
                            ' systolic, diastolic and pulse are written. Date and time are quoted,
                            ' and the values are not.
                            If (Val(aryMeasSub(j).OError) > 0) Then
                                sOutText = """" & ChgDateFormatToStringForFile(aryMeasSub(j).MeasDateTime, sLang, sArea, False, False, False) & """,""" & _
                                           Format(aryMeasSub(j).MeasDateTime, "HH:mm") & """,,,," & _
                                           aryMeasSub(j).OError & "," & _
                                           IIf(aryMeasSub(j).Exclude = True, "1", "0")

                            Else
                                sOutText = """" & ChgDateFormatToStringForFile(aryMeasSub(j).MeasDateTime, sLang, sArea, False, False, False) & """,""" & _
                                            Format(aryMeasSub(j).MeasDateTime, "HH:mm") & """," & _
                                            aryMeasSub(j).OSys & "," & _
                                            aryMeasSub(j).ODia & "," & _
                                            aryMeasSub(j).OPul & "," & _
                                            aryMeasSub(j).OError & "," & _
                                            IIf(aryMeasSub(j).Exclude = True, "1", "0")
                            End If

                        Case 3
                            If (Val(aryMeasSub(j).KError) > 0) Then
                                sOutText = """" & ChgDateFormatToStringForFile(aryMeasSub(j).MeasDateTime, sLang, sArea, False, False, False) & """,""" & _
                                           Format(aryMeasSub(j).MeasDateTime, "HH:mm") & """,,,," & _
                                           aryMeasSub(j).KError & "," & _
                                           IIf(aryMeasSub(j).Exclude = True, "1", "0")
                            Else
                                sOutText = """" & ChgDateFormatToStringForFile(aryMeasSub(j).MeasDateTime, sLang, sArea, False, False, False) & """,""" & _
                                            Format(aryMeasSub(j).MeasDateTime, "HH:mm") & """," & _
                                            aryMeasSub(j).KSys & "," & _
                                            aryMeasSub(j).KDia & "," & _
                                            aryMeasSub(j).KPul & "," & _
                                            aryMeasSub(j).KError & "," & _
                                            IIf(aryMeasSub(j).Exclude = True, "1", "0")
                            End If

                        Case 2, 4
                            ' In the two-sided layout, an error on either side empties the values
                            ' of both sides. The single Exclude flag is written to both the K and
                            ' the O exclude columns.
                            If (Val(aryMeasSub(j).KError) > 0 Or Val(aryMeasSub(j).OError) > 0) Then
                                sOutText = """" & ChgDateFormatToStringForFile(aryMeasSub(j).MeasDateTime, sLang, sArea, False, False, False) & """,""" & _
                                           Format(aryMeasSub(j).MeasDateTime, "HH:mm") & """,,,," & _
                                           aryMeasSub(j).KError & "," & _
                                           IIf(aryMeasSub(j).Exclude = True, "1", "0") & ",,,," & _
                                           aryMeasSub(j).OError & "," & _
                                           IIf(aryMeasSub(j).Exclude = True, "1", "0")
                            Else
                                sOutText = """" & ChgDateFormatToStringForFile(aryMeasSub(j).MeasDateTime, sLang, sArea, False, False, False) & """,""" & _
                                            Format(aryMeasSub(j).MeasDateTime, "HH:mm") & """," & _
                                            aryMeasSub(j).KSys & "," & _
                                            aryMeasSub(j).KDia & "," & _
                                            aryMeasSub(j).KPul & "," & _
                                            aryMeasSub(j).KError & "," & _
                                            IIf(aryMeasSub(j).Exclude = True, "1", "0") & "," & _
                                            aryMeasSub(j).OSys & "," & _
                                            aryMeasSub(j).ODia & "," & _
                                            aryMeasSub(j).OPul & "," & _
                                            aryMeasSub(j).OError & "," & _
                                            IIf(aryMeasSub(j).Exclude = True, "1", "0")
                            End If

                    End Select

                    PrintLine(fs, sOutText)
                Next
            End If
            'ファイルクローズ
            FileClose(fs)
        Catch ex As Exception
            FileClose(fs)
            MsgBox("clsFileIO:DrPro2CSV:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
            Return False
        End Try

        Return True
    End Function

    '**********************************************************************
    '*  Title   : DrPro2 DATエクスポート
    '*  Date    : 2008/6/26
    '*  Comment : 
    '*  Arg     : sKaretNo : カルテNO
    '*          : MeasMainID1 : 測定開始時間用ID
    '*          : MeasMainID2 : 測定終了時間用用ID()
    '**********************************************************************
    Private Function DrPro2DAT(ByVal sKaretNo As String, ByVal MeasMainID1 As Long, Optional ByVal MeasMainID2 As Long = -1) As Boolean
        ' Writes the text .dat file at the chosen base name with .dat. It holds one fixed-width
        ' hex line per MeasSub row, then a #PATIENT block and an empty #COMMENTS block. Only
        ' O-side values are written into the rows. The #PATIENT line fails ImportFileDatV2's
        ' device-key test, which is where that reader stops.
        Dim aryMeasMain() As ControlDB.clsMeasMain.tMeasMain
        Dim aryMeasSub() As ControlDB.clsMeasSub.tMeasSub
        Dim aryPatient() As ControlDB.clsPatient.tPatient
        Dim nPtCnt As Integer
        Dim nRetCnt As Long
        Dim sWhere As String
        Dim fs As Integer
        Dim sFileName As String
        Dim sData As String  '1行データ作成用
        Dim nErr As Short
        Dim sMeasMode As String

        Try

            'ExportFile用患者情報選択
            sWhere = "WHERE KarteNO = '" & Replace(sKaretNo, "'", "''") & "'"
            With objDB.Patient
                If .GetData(sWhere, aryPatient, nRetCnt, "") = False Then
                    Return False
                End If
            End With
            If nRetCnt = 0 Then
                Return False
            End If

            nErr = 0

            'MeasMainテーブルからデータ選択
            sWhere = "WHERE ID = " & MeasMainID1.ToString
            If MeasMainID2 <> -1 Then
                sWhere &= " OR ID = " & MeasMainID2.ToString
            End If

            sWhere &= " ORDER BY MeasDateTime"
            With objDB.MeasMain
                If .GetData(sWhere, aryMeasMain, nRetCnt, "") = False Then
                    Return False
                End If
            End With
            If nRetCnt = 0 Then
                Return False
            End If

            ' Same extension swap as the CSV writer, so "D:\out\A01.csv" gives "D:\out\A01.dat".
            sFileName = System.IO.Path.GetDirectoryName(SaveFileDialog.FileName) & "\" & _
                        System.IO.Path.GetFileNameWithoutExtension(SaveFileDialog.FileName) & ".dat"

            fs = FreeFile()
            FileOpen(fs, sFileName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)

            'MeasMainIDを基にMeasSubから測定データ選択
            sWhere = "WHERE MeasureID = " & MeasMainID1.ToString
            If MeasMainID2 <> -1 Then
                sWhere &= " OR MeasureID = " & MeasMainID2.ToString
            End If

            sWhere &= " ORDER BY ID"
            With objDB.MeasSub
                If .GetData(sWhere, aryMeasSub, nRetCnt, "") = False Then
                    Return False
                End If
            End With

            '2019.07.19
            Select Case aryMeasMain(0).MeasMach
                ' The 20-character prefix is picked by device name, and unknown devices get the
                ' first form. Its first eight characters contain TM20, UA- or UB-, which
                ' ImportFileDatV2 requires. Its length puts the year at characters 21-22, where
                ' that reader expects it.
                Case "TM-2430"
                    sMeasMode = "TM2030  300000000100"
                Case "TM-2431"
                    sMeasMode = "TM2030  300000000100"
                Case "UA-767PC"
                    sMeasMode = "UA-767  700000000100"
                    '2019.07.19
                Case "UB-511USB"
                    sMeasMode = "UB-511  500000000100"
                Case Else
                    sMeasMode = "TM2030  300000000100"
            End Select
            '2020.0119 ADD
            If nRetCnt > 0 Then
                Dim i As Integer
                Dim j As Integer
                For i = 0 To aryMeasSub.Length - 1
                    j = i

                    ' Each field is two upper-case hex digits, zero-padded on the left: month 3
                    ' gives "03" and pulse 72 gives "48". Right keeps only the last two digits, so
                    ' 300 (12C) is written as "2C". The year is written as year minus 2000 plus
                    ' 100, so 2015 becomes 115, written "73". The final field uses nErr, which
                    ' stays 0.
                    sData = sMeasMode & _
                            Right("00" & Hex(aryMeasSub(j).MeasDateTime.Year - 2000 + 100), 2) & _
                            Right("00" & Hex(aryMeasSub(j).MeasDateTime.Month), 2) & _
                            Right("00" & Hex(aryMeasSub(j).MeasDateTime.Day), 2) & _
                            Right("00" & Hex(aryMeasSub(j).MeasDateTime.Hour), 2) & _
                            Right("00" & Hex(aryMeasSub(j).MeasDateTime.Minute), 2) & _
                            Right("00" & Hex(aryMeasSub(j).OPp), 2) & _
                            Right("00" & Hex(aryMeasSub(j).ODia), 2) & _
                            Right("00" & Hex(aryMeasSub(j).OPul), 2) & _
                            Right("00" & Hex(Val(aryMeasSub(j).OError)), 2) & _
                            Right("00" & Hex(aryMeasSub(j).OEcode), 2) & _
                            Right("00" & Hex(nErr), 2)

                    PrintLine(fs, sData)
                Next
            End If

            '2019.07.19
            'ヘッダー出力
            sData = "#PATIENT"
            ' The patient block follows the rows, as "Key:value" text lines.
            PrintLine(fs, sData)

            '性別コード変更
            nPtCnt = 0
            Select Case sLang
                Case "ja", "zh"
                    ' Name order follows sLang, as in the other writers.
                    sData = "Name:" & aryPatient(nPtCnt).LastName & " " & _
                            aryPatient(nPtCnt).FirstName
                Case Else
                    sData = "Name:" & aryPatient(nPtCnt).FirstName & " " & _
                            aryPatient(nPtCnt).LastName
            End Select

            PrintLine(fs, sData)

            sData = "IDNumber:" & aryPatient(nPtCnt).KarteNO
            PrintLine(fs, sData)

            sData = "Address:" & aryPatient(nPtCnt).Address
            PrintLine(fs, sData)

            sData = "Phone:" & aryPatient(nPtCnt).Phone
            PrintLine(fs, sData)

            sData = "SSNumber:" & aryPatient(nPtCnt).Ssn
            PrintLine(fs, sData)

            sData = "Medicare:" & aryPatient(nPtCnt).Medicare
            PrintLine(fs, sData)

            sData = "Insurance:" & aryPatient(nPtCnt).Insurance
            PrintLine(fs, sData)

            ' Age uses the same year-boundary DateDiff as DrPro2CSV.
            sData = "Age:" & DateDiff(DateInterval.Year, aryPatient(nPtCnt).Birthday, Now).ToString
            PrintLine(fs, sData)

            If aryPatient(nPtCnt).Sex = 0 Then
                sData = "Sex:None"
            ElseIf aryPatient(nPtCnt).Sex = 1 Then
                sData = "Sex:M"
            ElseIf aryPatient(nPtCnt).Sex = 2 Then
                sData = "Sex:W"
            End If
            PrintLine(fs, sData)

            sData = "Height:" & aryPatient(nPtCnt).Height.ToString
            PrintLine(fs, sData)

            sData = "Weight:" & aryPatient(nPtCnt).Weight.ToString
            PrintLine(fs, sData)

            sData = "Comment1:" & aryPatient(nPtCnt).Comments1
            PrintLine(fs, sData)

            ' The continuation lines are indented to line up under the Comment1 key, and the third
            ' comment line is always written empty.
            sData = "       2:" & aryPatient(nPtCnt).Comments2
            PrintLine(fs, sData)

            sData = "       3:"
            PrintLine(fs, sData)

            sData = "#END"
            PrintLine(fs, sData)

            sData = "#COMMENTS"
            PrintLine(fs, sData)

            sData = "#END"
            PrintLine(fs, sData)

            'ファイルクローズ
            FileClose(fs)

        Catch ex As Exception
            FileClose(fs)
            MsgBox("clsFileIO:DrPro2DAT:" & ex.Message, MsgBoxStyle.Critical, rm.GetString("C4"))
            Return False
        End Try

        Return True
    End Function

    '**********************************************************************
    '*  Title   : NULL文字列なし
    '*  Date    : 2009/9
    '*  Comment :
    '*  Arg     : sTmp : Input : データ
    '**********************************************************************
    Private Function CutNull(ByVal sTmp As String) As String
        ' Removes every NUL and carriage-return character, wherever it appears, from text read out
        ' of the binary patient record, so "Smith" followed by NUL padding becomes "Smith".
        Dim sRet As String

        sRet = Replace(sTmp, Chr(0), "")
        sRet = Replace(sRet, Chr(13), "")

        Return sRet
    End Function
End Class
