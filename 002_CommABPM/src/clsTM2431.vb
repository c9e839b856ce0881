' Sends commands to a monitoring device through a handle used by the FT_ functions and reads back
' its replies. Each command method purges the port buffers, passes a stored request array through
' AddBcc, writes it with FT_Write_Bytes and lets WaitAndRcvtLoop collect the reply into Buff,
' writing again while that call leaves RcvCmplt True. Replies are tested in a fixed order: a
' refusal in the first six bytes, then length, the data frame from index 6 and ChkBcc. Data
' replies that pass are acknowledged with MsgAck before their ASCII hex digits are parsed. Set
' commands need two exchanges in order, a short request followed by a data message built into a
' field array. The handle must be supplied through SetHandle before any command method runs, and a
' command method returns False on any failure.
Option Strict Off
Option Explicit On
Imports System.ComponentModel

''' <summary>
''' Command methods write into the request arrays declared below and all use the single handle in
''' _FT_Handle, so two calls running at once on one instance would share and rewrite the same
''' buffers.
''' </summary>
Public Class clsTM2431
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' MyClass.New runs this class's parameterless constructor, so InitializeComponent has run
        ' before the instance is registered with the container.
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the managed path, where disposing is True, releases the designer container; the
        ' base Dispose runs in both cases.
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.  Do not modify it
    ' using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        '
        'clsTM2431
        '
    End Sub

#End Region

    ''' <summary>
    ''' Retry count passed to every WaitAndRcvtLoop call.
    ''' </summary>
    Private Const MAX_RETRY As Integer = 3
    ''' <summary>
    ''' Timeout passed to WaitAndRcvtLoop for every reply except the measurement-data reply, which
    ''' uses MAX_TMOUT2 instead.
    ''' </summary>
    Private Const MAX_TMOUT As Integer = 3000
    Private Const MAX_TMOUT2 As Integer = 10000
    ''' <summary>
    ''' Pause given to Sleep after each write and after each receive, and also passed on to
    ''' WaitAndRcvtLoop.
    ''' </summary>
    Private Const SLEEP_INTVAL As Integer = 350

    ''' <summary>
    ''' The four control messages are six bytes each and differ only in their last byte. The refusal
    ''' checks compare Buff(5) with the value that MsgNAK ends with. MsgAck is sent after each data
    ''' reply that passes every check.
    ''' </summary>
    Private MsgAck() As Byte = {&H1, &H50, &H43, &H33, &H30, &H6}
    Private MsgNAK() As Byte = {&H1, &H50, &H43, &H33, &H30, &H15}
    Private MsgENQ() As Byte = {&H1, &H50, &H43, &H33, &H30, &H5}
    Private MsgEOT() As Byte = {&H1, &H50, &H43, &H33, &H30, &H4}

    ''' <summary>
    ''' Each request is seven bytes long; all of them share their first four bytes and differ in
    ''' bytes 4 and 5. These are instance fields, so whatever AddBcc changes in them stays in place
    ''' for later calls.
    ''' </summary>
    Private MsgGetTime() As Byte = {&H2, &H43, &H50, &H43, &H31, &H33, &H0}  '13H
    Private MsgSetTime1() As Byte = {&H2, &H43, &H50, &H43, &H33, &H31, &H0} '31H
    ''' <summary>
    ''' Template for the second set-time exchange. SetMachTime overwrites bytes 9 through 18 on
    ''' every call with ten ASCII hex digits, two each for the year offset, month, day, hour and
    ''' minute.
    ''' </summary>
    Private MsgSetTime2() As Byte = {&H2, &H44, &H50, &H43, &H30, &H30, &H30, _
                                     &H41, &H30, &H0, &H0, &H0, &H0, _
                                      0, 0, 0, 0, 0, 0, 0} '00H s-time
    Private MsgGetAlarm() As Byte = {&H2, &H43, &H50, &H43, &H31, &H31, &H0} '11H
    Private MsgSetAlarm1() As Byte = {&H2, &H43, &H50, &H43, &H33, &H30, &H0} '30H
    ''' <summary>
    ''' Template for the second set-alarm exchange, 44 bytes (indices 0 to 43). SetAlarmInfo
    ''' rewrites bytes 9 to 16 and 41 to 42 on every call. Among 17 to 40 it writes only the pairs
    ''' its nSet case selects, so pairs written by an earlier call stay in place for later ones.
    ''' </summary>
    Private MsgSetAlarm2() As Byte = {&H2, &H44, &H50, &H43, &H30, &H30, &H32, &H32, &H30, &H30, _
                                      &H30, &H30, &H30, &H30, &H30, &H30, _
                                      &H30, &H30, &H30, &H30, &H30, &H30, _
                                      &H30, &H30, &H30, &H30, &H30, &H30, _
                                      &H30, &H30, &H30, &H30, &H30, &H30, _
                                      &H30, &H30, &H30, &H30, &H30, &H30, _
                                      &H30, &H30, &H30, 0}

    Private MsgGetMeasData() As Byte = {&H2, &H43, &H50, &H43, &H31, &H30, &H0} '10H
    Private MsgEraseData() As Byte = {&H2, &H43, &H50, &H43, &H31, &H32, &H0} '12H
    Private MsgGetVersion() As Byte = {&H2, &H43, &H50, &H43, &H35, &H30, &H0} '50H
    Private MsgGetMaxPrs() As Byte = {&H2, &H43, &H50, &H43, &H31, &H39, &H0}  '19H
    Private MsgGetFstPrs() As Byte = {&H2, &H43, &H50, &H43, &H31, &H41, &H0}  '1AH
    Private MsgStartMeas() As Byte = {&H2, &H43, &H50, &H43, &H34, &H30, &H0} '40H
    Private MsgStopMeas() As Byte = {&H2, &H43, &H50, &H43, &H34, &H35, &H0} '45H

    ''' <summary>
    ''' Device handle given to FT_Purge, FT_Write_Bytes and WaitAndRcvtLoop. It is assigned only
    ''' through SetHandle and stays 0 until then.
    ''' </summary>
    Private _FT_Handle As Integer


    Public Event OpenStatus(ByVal bRet As Boolean, _
                ByVal sErr As String, _
                ByVal sKind As String)

    Public Event CloseStatus(ByVal bRet As Boolean, _
        ByVal sErr As String)

    ''' <summary>
    ''' Write-only, so callers hand in a handle opened elsewhere and cannot read it back from this
    ''' class.
    ''' </summary>
    Friend WriteOnly Property SetHandle() As Integer
        Set(ByVal Value As Integer)
            _FT_Handle = Value
        End Set
    End Property

    ''' <summary>
    ''' Opens nothing itself. It raises OpenStatus with True, the incoming sErr and the fixed kind
    ''' "TM-2431", and always returns True.
    ''' </summary>
    Friend Function OpenPort(Optional ByRef sErr As String = "") As Boolean
        Dim bRet As Boolean = True

        RaiseEvent OpenStatus(bRet, sErr, "TM-2431")

        OpenPort = bRet
    End Function

    ''' <summary>
    ''' Follows the same pattern as OpenPort: no port action, CloseStatus is raised with True, and
    ''' True is returned.
    ''' </summary>
    Friend Function ClosePort(Optional ByRef sErr As String = "") As Boolean
        Dim bRet As Boolean = True

        RaiseEvent CloseStatus(bRet, sErr)

        ClosePort = bRet
    End Function

    ''' <summary>
    ''' TM2431 Machine Time Get
    '''  S-No: 1 
    '''  Command: S-Time (CPC13)
    ''' </summary>
    ''' <param name="dtMachTime">return Machine Time</param>
    ''' <param name="sErr"></param>
    ''' <returns>Return False if Error</returns>
    ''' <remarks></remarks>
    Friend Function GetMachTime(ByRef dtMachTime As Date, _
                            Optional ByRef sErr As String = "") As Boolean

        Dim iRet As Integer

        'for SendMsg/RcvMsg
        Dim Buff() As Byte
        Dim BuffCnt As Integer
        Dim RcvCmplt As Boolean

        Dim nRtn As Integer
        Dim nLoop As Integer

        'Clear Buffer
        iRet = FT_Purge(_FT_Handle, FT_PURGE_RX Or FT_PURGE_TX)

        'Send Request
        AddBcc(MsgGetTime)

        ' The request is written, then WaitAndRcvtLoop collects the reply with 26 as the length
        ' argument. The write repeats while RcvCmplt comes back True. A False return from
        ' WaitAndRcvtLoop ends the method with its default False result, and no message is set
        ' here.
        Do
            iRet = FT_Write_Bytes(_FT_Handle, MsgGetTime(0), UBound(MsgGetTime) + 1, BuffCnt)

            ' A non-zero status from FT_Write_Bytes is reported with its number appended, and the
            ' method ends before anything is received.
            If iRet <> 0 Then
                sErr = "Err GetMachTime:FT_Write_Bytes:" & Format(iRet)
                WriteLogFile(sErr)
                Exit Function
            End If

            Sleep(SLEEP_INTVAL)

            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, _
                               nRtn, RcvCmplt, Buff, 26, False) = False Then Exit Function

            Sleep(SLEEP_INTVAL)

        Loop While RcvCmplt = True

        ' Buff(0) to Buff(5) are read as a control reply first: a leading 1 with the refusal value
        ' in byte 5 means the device rejected the request. This check comes before the length
        ' check, so a six-byte refusal is reported as a refusal rather than as a short message.
        If Buff(0) = 1 And Buff(5) = &H15 Then 'Command Refused
            sErr = "Err GetMachTime:Command Refused(RCV NAK)"
            WriteLogFile(sErr)
            Exit Function
        End If

        ' A full time reply is 26 bytes (UBound 25), since the digit reads below go up to index
        ' 24.
        If UBound(Buff) < 25 Then
            sErr = "Err GetMachTime:Lenght of Recieved Message is incomplete"
            WriteLogFile(sErr)
            Exit Function
        End If


        ' The data frame starts at index 6, and bytes 13 and 14 must also hold fixed values before
        ' the date digits are used.
        If Buff(6) <> &H2 Or _
            Buff(7) <> &H44 Or _
            Buff(13) <> &H41 Or Buff(14) <> &H30 Then
            sErr = "Err GetMachTime:Message is not right"
            WriteLogFile(sErr)
            Exit Function
        End If

        ' ChkBcc is given offset 6, so the check starts at the data frame that follows the
        ' six-byte control part.
        If ChkBcc(Buff, 6) = False Then
            sErr = "Err GetMachTime:Bcc Error"
            WriteLogFile(sErr)
            Exit Function
        End If

        ' The ACK goes out only after every check has passed, so a reply that fails a check is
        ' never acknowledged.
        iRet = FT_Write_Bytes(_FT_Handle, MsgAck(0), UBound(MsgAck) + 1, BuffCnt)
        If iRet <> 0 Then
            'Error
            sErr = "Err GetMachTime:FT_Write_Bytes:" & Format(iRet)
            WriteLogFile(sErr)
            Exit Function
        End If

        ' Each field is two ASCII hex digits turned into a number by prefixing "&H" for CInt. For
        ' example, bytes holding "0" and "C" give &H0C = 12 for the month. The year pair is an
        ' offset added to 1900, and Format pads each part to a fixed width for the parse below.
        Dim strTmp1 As String = "&H"
        Dim strTmp2 As String = Chr(Buff(15)).ToString

        Dim year As String = Format(CInt(strTmp1 & strTmp2 & Chr(Buff(16)).ToString) + 1900, "0000")
        Dim month As String = Format(CInt(strTmp1 & Chr(Buff(17)).ToString & Chr(Buff(18)).ToString), "00")
        Dim day As String = Format(CInt(strTmp1 & Chr(Buff(19)).ToString & Chr(Buff(20)).ToString), "00")
        Dim hour As String = Format(CInt(strTmp1 & Chr(Buff(21)).ToString & Chr(Buff(22)).ToString), "00")
        Dim minute As String = Format(CInt(strTmp1 & Chr(Buff(23)).ToString & Chr(Buff(24)).ToString), "00")

        Dim objCultureInfo As System.Globalization.CultureInfo
        ' The culture name comes from sLang and sArea, joined with a hyphen only when sArea is not
        ' empty. The CultureInfo constructor throws for a name it does not recognise, and by then
        ' the ACK has already been sent.
        Dim sCulture As String = sLang & IIf(sArea <> "", "-" & sArea, "")

        objCultureInfo = New System.Globalization.CultureInfo(sCulture, True)

        ' Each branch builds its string in the same order as its format pattern, so all branches
        ' yield the same date and time, with seconds always zero. Only the join order and
        ' separators change with language and area.
        Select Case sLang
            Case "ja"
                dtMachTime = Date.ParseExact(year & "/" & month & "/" & _
                                day & " " & hour & ":" & minute & ":00", _
                                                "yyyy/MM/dd HH:mm:00", objCultureInfo, _
                                                Globalization.DateTimeStyles.NoCurrentDateDefault)
            Case "en"
                Select Case sArea
                    Case "US" 'en-US
                        dtMachTime = Date.ParseExact(month & "-" & day & "-" & _
                                year & " " & hour & ":" & minute & ":00", _
                                                "MM-dd-yyyy HH:mm:00", objCultureInfo, _
                                                Globalization.DateTimeStyles.NoCurrentDateDefault)
                    Case Else
                        dtMachTime = Date.ParseExact(day & "-" & month & "-" & _
                                year & " " & hour & ":" & minute & ":00", _
                                                "dd-MM-yyyy HH:mm:00", objCultureInfo, _
                                                Globalization.DateTimeStyles.NoCurrentDateDefault)
                End Select
            Case "fr", "es"
                dtMachTime = Date.ParseExact(day & "-" & month & "-" & _
                                year & " " & hour & ":" & minute & ":00", _
                                                "dd-MM-yyyy HH:mm:00", objCultureInfo, _
                                                Globalization.DateTimeStyles.NoCurrentDateDefault)

            ' Languages not listed skip parsing and build the Date directly from the numeric
            ' parts.
            Case Else
                dtMachTime = New Date(CInt(year), CInt(month), CInt(day), CInt(hour), CInt(minute), 0)
        End Select

        ' True is assigned only here, so every earlier exit returns False.
        GetMachTime = True
    End Function

    ''' <summary>
    '''  TM2431 Machine Set Time
    '''  S-NO: 31
    '''  Command: S-Time (CPC31)
    '''  
    '''  Comment: To set Machine time
    ''' </summary>
    ''' <param name="dtSet"></param>
    ''' <param name="sErr"></param>
    ''' <returns>Return False if Error</returns>
    ''' <remarks></remarks>
    Friend Function SetMachTime(ByVal dtSet As Date, _
                          Optional ByRef sErr As String = "") As Boolean

        Dim iRet As Integer

        'for SendMsg/RcvMsg
        Dim Buff() As Byte
        Dim BuffCnt As Integer
        Dim RcvCmplt As Boolean

        Dim nRtn As Integer
        Dim nLoop As Integer

        Dim Y2, MM2, dd2, hh2, nn2 As String
        Dim yyLast2 As String
        ' Format with "yyyyy" yields the year as a padded digit string, which CDbl turns into a
        ' number.
        Dim Y0 As Double = CDbl(Format(dtSet, "yyyyy"))

        ' Each part becomes exactly two upper-case hex digits: Hex gives the digits and Right("00"
        ' & ..., 2) pads or trims them to two. For example, an hour of 13 gives Hex "D", padded to
        ' "0D". A year offset above 255 needs three hex digits and keeps only its last two here.
        yyLast2 = Right("00" & Hex(Y0 - 1900), 2)
        MM2 = Right("00" & Hex(Format(dtSet, "MM")), 2)
        dd2 = Right("00" & Hex(Format(dtSet, "dd")), 2)

        hh2 = Right("00" & Hex(Format(dtSet, "HH")), 2)
        nn2 = Right("00" & Hex(Format(dtSet, "mm")), 2)


        ' Each two-digit string is split into its two characters and stored as their character
        ' codes, in the order year, month, day, hour, minute.
        MsgSetTime2(9) = AscW(Left(yyLast2, 1))
        MsgSetTime2(10) = AscW(Right(yyLast2, 1))
        MsgSetTime2(11) = AscW(Left(MM2, 1))
        MsgSetTime2(12) = AscW(Right(MM2, 1))
        MsgSetTime2(13) = AscW(Left(dd2, 1))
        MsgSetTime2(14) = AscW(Right(dd2, 1))
        MsgSetTime2(15) = AscW(Left(hh2, 1))
        MsgSetTime2(16) = AscW(Right(hh2, 1))
        MsgSetTime2(17) = AscW(Left(nn2, 1))
        MsgSetTime2(18) = AscW(Right(nn2, 1))

        ' Both requests pass through AddBcc before the port is purged and anything is written.
        AddBcc(MsgSetTime1)
        AddBcc(MsgSetTime2)

        'Clear Buffer
        iRet = FT_Purge(_FT_Handle, FT_PURGE_RX Or FT_PURGE_TX)

        ' First exchange: the short request, whose reply is collected with 6 as the length
        ' argument.
        Do
            iRet = FT_Write_Bytes(_FT_Handle, MsgSetTime1(0), UBound(MsgSetTime1) + 1, BuffCnt)

            If iRet <> 0 Then
                sErr = "Err SetMachTime:FT_Write_Bytes:" & Format(iRet)
                WriteLogFile(sErr)
                Exit Function
            End If

            Sleep(SLEEP_INTVAL)

            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, _
                               nRtn, RcvCmplt, Buff, 6, False) = False Then Exit Function

            Sleep(SLEEP_INTVAL)

        Loop While RcvCmplt = True

        ' Bytes 1 and 2 of the reply hold the model code "30", which MsgAck and the other control
        ' messages carry in bytes 3 and 4.
        ' This identity check runs before the NAK check.
        If Buff(1) <> &H33 Or Buff(2) <> &H30 Then
            sErr = "Err SetMachTime:Not TM-2431"
            WriteLogFile(sErr)
            Exit Function
        End If

        If Buff(0) = 1 And Buff(5) = &H15 Then 'Command Refused
            sErr = "Err SetMachTime:Command Refused(RCV NAK)"
            WriteLogFile(sErr)
            Exit Function
        End If

        ' nRtn is zeroed so the second exchange starts from zero rather than from the value left
        ' by the first.
        nRtn = 0
        ' Second exchange: the data message carrying the new time, also collected with 6 as the
        ' length argument.
        Do
            iRet = FT_Write_Bytes(_FT_Handle, MsgSetTime2(0), UBound(MsgSetTime2) + 1, BuffCnt)
            If iRet <> 0 Then
                sErr = "Err SetMachTime:FT_Write_Bytes:" & Format(iRet)
                WriteLogFile(sErr)
                Exit Function
            End If

            Sleep(SLEEP_INTVAL)

            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, _
                                nRtn, RcvCmplt, Buff, 6, False) = False Then Exit Function

            Sleep(SLEEP_INTVAL)
        Loop While RcvCmplt = True

        ' Only a refusal fails this step, so any other reply counts as success.
        If Buff(0) = 1 And Buff(5) = &H15 Then 'Command Refused
            sErr = "Err SetMachTime:Command Refused(RCV NAK)"
            WriteLogFile(sErr)
            Exit Function
        End If

        SetMachTime = True
    End Function

    ''' <summary>
    ''' TM2431 Alarm Time Get
    '''  S-No: 2 
    '''  Command: A-Time (CPC11)
    '''
    '''  Comment: 
    '''  Refer to TM-2431 Technical Info. and TM-2431 C-A manual for detail.
    ''' </summary>
    ''' <param name="TimeSet">
    '''   TM2431 Alarm Time  Max size is 4 * 6, 00:00-00:00  (min-pos & max-pos)</param>
    ''' <param name="sErr">Return Error Message</param>
    ''' <returns>Return False if Error</returns>
    ''' <remarks>None</remarks>
    Friend Function GetAlarmInfo(ByRef TimeSet As clsABPM.tTimeSet, _
                            Optional ByRef sErr As String = "") As Boolean

        Dim iRet As Integer
        ' "01 50 43 33 30 AC 02 44 50 43 30 30 30 41 31 38",
        'for SendMsg/RcvMsg
        Dim Buff() As Byte
        Dim BuffCnt As Integer
        Dim RcvCmplt As Boolean

        Dim nRtn As Integer
        Dim nLoop As Integer

        'Clear Buffer
        iRet = FT_Purge(_FT_Handle, FT_PURGE_RX Or FT_PURGE_TX)

        'Send Request
        AddBcc(MsgGetAlarm)

        ' Same request loop as the other getters, with 50 as the length argument.
        Do
            iRet = FT_Write_Bytes(_FT_Handle, MsgGetAlarm(0), UBound(MsgGetAlarm) + 1, BuffCnt)
            If iRet <> 0 Then
                sErr = "Err GetAlarmInfo:FT_Write_Bytes:" & Format(iRet)
                WriteLogFile(sErr)
                Exit Function
            End If

            Sleep(SLEEP_INTVAL)

            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, _
                                nRtn, RcvCmplt, Buff, 50, False) = False Then Exit Function

            Sleep(SLEEP_INTVAL)

        Loop While RcvCmplt = True


        ' The model bytes are checked before the refusal, so a reply from another model is
        ' reported as such even when it is also a refusal.
        If Buff(1) <> &H33 Or Buff(2) <> &H30 Then
            sErr = "Err GetAlarmInfo:Not TM-2431"
            WriteLogFile(sErr)
            Exit Function
        End If

        If Buff(0) = 1 And Buff(5) = &H15 Then 'Command Refused
            sErr = "Err GetAlarmInfo:Command Refused(RCV NAK)"
            WriteLogFile(sErr)
            Exit Function
        End If

        ' A UBound of at least 49 means 50 bytes; the last digit read below is at index 46.
        If UBound(Buff) < 49 Then
            sErr = "Err GetAlarmInfo:Lenght of Recieved Message is incomplete"
            WriteLogFile(sErr)
            Exit Function
        End If

        ' Only the data-frame start at indices 6 and 7 is checked here, before ChkBcc.
        If Buff(6) <> &H2 Or _
            Buff(7) <> &H44 Then
            sErr = "Err GetAlarmInfo:Message is not right"
            WriteLogFile(sErr)
            Exit Function
        End If

        If ChkBcc(Buff, 6) = False Then
            sErr = "Err GetAlarmInfo:Bcc Error"
            WriteLogFile(sErr)
            Exit Function
        End If

        'Send ACK
        iRet = FT_Write_Bytes(_FT_Handle, MsgAck(0), UBound(MsgAck) + 1, BuffCnt)
        If iRet <> 0 Then
            sErr = "Err GetAlarmInfo:FT_Write_Bytes:" & Format(iRet)
            WriteLogFile(sErr)
            Exit Function
        End If


        ' Six hour/minute pairs start at index 23, and each value is two ASCII hex digits; for
        ' example, "0", "7", "1", "E" gives hour 7 and minute 30. The ACK has already been sent,
        ' so a non-hex character throws after the device was acknowledged.
        TimeSet.hour1 = CInt("&H" & Chr(Buff(23)).ToString & Chr(Buff(24)).ToString)
        TimeSet.min1 = CInt("&H" & Chr(Buff(25)).ToString & Chr(Buff(26)).ToString)
        TimeSet.hour2 = CInt("&H" & Chr(Buff(27)).ToString & Chr(Buff(28)).ToString)
        TimeSet.min2 = CInt("&H" & Chr(Buff(29)).ToString & Chr(Buff(30)).ToString)
        TimeSet.hour3 = CInt("&H" & Chr(Buff(31)).ToString & Chr(Buff(32)).ToString)
        TimeSet.min3 = CInt("&H" & Chr(Buff(33)).ToString & Chr(Buff(34)).ToString)
        TimeSet.hour4 = CInt("&H" & Chr(Buff(35)).ToString & Chr(Buff(36)).ToString)
        TimeSet.min4 = CInt("&H" & Chr(Buff(37)).ToString & Chr(Buff(38)).ToString)
        TimeSet.hour5 = CInt("&H" & Chr(Buff(39)).ToString & Chr(Buff(40)).ToString)
        TimeSet.min5 = CInt("&H" & Chr(Buff(41)).ToString & Chr(Buff(42)).ToString)
        TimeSet.hour6 = CInt("&H" & Chr(Buff(43)).ToString & Chr(Buff(44)).ToString)
        TimeSet.min6 = CInt("&H" & Chr(Buff(45)).ToString & Chr(Buff(46)).ToString)

        GetAlarmInfo = True
    End Function

    ''' <summary>
    ''' TM2431 Alarm Time Set
    '''  S-NO: 30
    '''  Command: A-Time (CPC30)
    '''  
    '''  Comment: To set Machine Alarm time
    ''' </summary>
    ''' <param name="TimeSet">Alarm Time Size is 4 * 6: 00:00-00:00</param>
    ''' <param name="bDisp">True: Enable "Alarm" / False: Disable "Alarm"</param>
    ''' <param name="nID">not used. fixed value = 1</param>
    ''' <param name="nSet">
    '''     1: Disable Alarm ON/OFF
    '''     2: Enable Alarm ON/OFF
    '''     3: Set Alarm Time </param>
    ''' <param name="sErr">Return Error Message</param>
    ''' <returns>Return False if Error</returns>
    ''' <remarks>None</remarks>
    Friend Function SetAlarmInfo(ByVal TimeSet As clsABPM.tTimeSet, _
                            Optional ByVal bDisp As Boolean = True, _
                            Optional ByVal nID As Short = 1, _
                            Optional ByVal nSet As Short = 1, _
                            Optional ByRef sErr As String = "") As Boolean

        ''S-No 302 Raw Msg....
        ' "01 50 43 33 30 AC 02 44 50 43 30 30 30 41 31 38"
        ' "30 31 30 31 00 00 30 32 43 46 00 00 08 01 08 05",
        ' "15 41 16 41 17 41 18 41 19 41 20 41 30 30 03 36",
        Dim iRet As Integer

        'for SendMsg/RcvMsg
        Dim Buff() As Byte
        Dim BuffCnt As Integer
        Dim RcvCmplt As Boolean

        Dim nRtn As Integer
        Dim nLoop As Integer
        Dim strtmp1 As String
        Dim isDataZero As Integer

        ' Header bytes: 9 and 13 are fixed, 10 carries bDisp as one of two digits, and 11 and 12
        ' carry nID as two hex digits; for example, nID 1 gives "01".
        MsgSetAlarm2(9) = &H30
        MsgSetAlarm2(10) = IIf(bDisp = True, &H31, &H30)
        ' An nID wider than two hex digits keeps only its last two, because Right drops the
        ' leading characters.
        strtmp1 = Right("00" & Hex(nID), 2)
        MsgSetAlarm2(11) = AscW(Left(strtmp1, 1))
        MsgSetAlarm2(12) = AscW(Right(strtmp1, 1))
        MsgSetAlarm2(13) = &H30

        ' nSet selects the mode digit in byte 14. Any value other than 1, 2 or 3 returns False
        ' before the port is touched and without setting sErr.
        Select Case nSet
            Case 1
                MsgSetAlarm2(14) = &H31
            Case 2
                MsgSetAlarm2(14) = &H32
            Case 3
                MsgSetAlarm2(14) = &H33
            Case Else
                Exit Function
        End Select

        ' Bytes 15 and 16 carry a fixed pair that depends only on nSet: one pair for modes 1 and
        ' 3, another for mode 2.
        Select Case nSet
            Case 1, 3
                MsgSetAlarm2(15) = &H30
                MsgSetAlarm2(16) = &H30
            Case 2
                MsgSetAlarm2(15) = &H31
                MsgSetAlarm2(16) = &H45
        End Select

        ' Mode 1 writes six fixed values into bytes 17 to 28 and ignores TimeSet. Mode 2 writes
        ' two fixed values into bytes 17 to 20. Only mode 3 copies the six hour/minute pairs of
        ' TimeSet into bytes 17 to 40. Pairs that a mode does not write keep whatever earlier
        ' calls put there.
        Select Case nSet
            Case 1 '30 31(1) 15 41 16 41(7) c1(15) c2(15) c3(22) c4(30) c5(7) c6(0)
                TransAsciiToByte(7, MsgSetAlarm2(17), MsgSetAlarm2(18))
                TransAsciiToByte(15, MsgSetAlarm2(19), MsgSetAlarm2(20))
                TransAsciiToByte(22, MsgSetAlarm2(21), MsgSetAlarm2(22))
                TransAsciiToByte(30, MsgSetAlarm2(23), MsgSetAlarm2(24))
                TransAsciiToByte(7, MsgSetAlarm2(25), MsgSetAlarm2(26))
                TransAsciiToByte(0, MsgSetAlarm2(27), MsgSetAlarm2(28))
            Case 2
                TransAsciiToByte(0, MsgSetAlarm2(17), MsgSetAlarm2(18))
                TransAsciiToByte(15, MsgSetAlarm2(19), MsgSetAlarm2(20))
            Case 3
                TransAsciiToByte(TimeSet.hour1, MsgSetAlarm2(17), MsgSetAlarm2(18))
                TransAsciiToByte(TimeSet.min1, MsgSetAlarm2(19), MsgSetAlarm2(20))
                TransAsciiToByte(TimeSet.hour2, MsgSetAlarm2(21), MsgSetAlarm2(22))
                TransAsciiToByte(TimeSet.min2, MsgSetAlarm2(23), MsgSetAlarm2(24))
                TransAsciiToByte(TimeSet.hour3, MsgSetAlarm2(25), MsgSetAlarm2(26))
                TransAsciiToByte(TimeSet.min3, MsgSetAlarm2(27), MsgSetAlarm2(28))
                TransAsciiToByte(TimeSet.hour4, MsgSetAlarm2(29), MsgSetAlarm2(30))
                TransAsciiToByte(TimeSet.min4, MsgSetAlarm2(31), MsgSetAlarm2(32))
                TransAsciiToByte(TimeSet.hour5, MsgSetAlarm2(33), MsgSetAlarm2(34))
                TransAsciiToByte(TimeSet.min5, MsgSetAlarm2(35), MsgSetAlarm2(36))
                TransAsciiToByte(TimeSet.hour6, MsgSetAlarm2(37), MsgSetAlarm2(38))
                TransAsciiToByte(TimeSet.min6, MsgSetAlarm2(39), MsgSetAlarm2(40))
        End Select

        ' Bytes 41 and 42 are reset on each call, so a value from an earlier call does not survive
        ' when the rule below does not apply.
        MsgSetAlarm2(41) = &H30
        MsgSetAlarm2(42) = &H30

        ' The zero count reads TimeSet in every mode, including modes 1 and 2, which do not send
        ' its values.
        isDataZero = 0
        'Count the alarm pairs that are 00:00
        If TimeSet.hour1 = 0 And TimeSet.min1 = 0 Then
            isDataZero = isDataZero + 1
        End If
        If TimeSet.hour2 = 0 And TimeSet.min2 = 0 Then
            isDataZero = isDataZero + 1
        End If
        If TimeSet.hour3 = 0 And TimeSet.min3 = 0 Then
            isDataZero = isDataZero + 1
        End If
        If TimeSet.hour4 = 0 And TimeSet.min4 = 0 Then
            isDataZero = isDataZero + 1
        End If
        If TimeSet.hour5 = 0 And TimeSet.min5 = 0 Then
            isDataZero = isDataZero + 1
        End If
        If TimeSet.hour6 = 0 And TimeSet.min6 = 0 Then
            isDataZero = isDataZero + 1
        End If

        'as for TM-2431, address 0x17 is cleared therefore it is set with first
        ' alarm data
        If isDataZero = 0 Then
            ' Only when none of the six pairs is 00:00 does hour1 go into bytes 41 and 42. With
            ' six non-zero pairs the count stays 0 and hour1 is copied; a single 00:00 pair makes
            ' the count 1, and the bytes stay as reset.
            TransAsciiToByte(TimeSet.hour1, MsgSetAlarm2(41), MsgSetAlarm2(42))
        End If

        ' Both messages pass through AddBcc only after every byte above is final.
        AddBcc(MsgSetAlarm1)
        AddBcc(MsgSetAlarm2)


        'Clear Buffer
        iRet = FT_Purge(_FT_Handle, FT_PURGE_RX Or FT_PURGE_TX)

        ' First exchange: the short request with 6 as the length argument. Unlike SetMachTime, no
        ' model check is made on this reply.
        Do
            iRet = FT_Write_Bytes(_FT_Handle, MsgSetAlarm1(0), UBound(MsgSetAlarm1) + 1, BuffCnt)
            If iRet <> 0 Then
                sErr = "Err SetAlarmInfo:FT_Write_Bytes:" & Format(iRet)
                WriteLogFile(sErr)
                Exit Function
            End If

            Sleep(SLEEP_INTVAL)

            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, _
                                nRtn, RcvCmplt, Buff, 6, False) = False Then Exit Function

            Sleep(SLEEP_INTVAL)
        Loop While RcvCmplt = True

        If Buff(0) = 1 And Buff(5) = &H15 Then 'Command Refused
            sErr = "Err SetAlarmInfo:Command Refused(RCV NAK)"
            WriteLogFile(sErr)
            Exit Function
        End If

        nRtn = 0
        ' Second exchange sends the full 44-byte data message; as with the first, only a refusal
        ' fails the call.
        Do
            iRet = FT_Write_Bytes(_FT_Handle, MsgSetAlarm2(0), UBound(MsgSetAlarm2) + 1, BuffCnt)
            If iRet <> 0 Then
                sErr = "Err SetAlarmInfo:FT_Write_Bytes:" & Format(iRet)
                WriteLogFile(sErr)
                Exit Function
            End If

            Sleep(SLEEP_INTVAL)

            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, _
                               nRtn, RcvCmplt, Buff, 6, False) = False Then Exit Function

            Sleep(SLEEP_INTVAL)
        Loop While RcvCmplt = True

        If Buff(0) = 1 And Buff(5) = &H15 Then 'Command Refused
            sErr = "Err SetAlarmInfo:Command Refused(RCV NAK)"
            WriteLogFile(sErr)
            Exit Function
        End If

        SetAlarmInfo = True
    End Function

    ''' <summary>
    ''' TM2431 Get Measuremeng 
    '''  S-No: 10 
    '''  Command: C-Rec (CPC10)
    '''  
    '''  Comment: 
    '''  time = hour and minutes (hh:mm) 2 byte * 16 to get 
    '''   o Measurement Date (day) 2byte * 16
    '''   o Measurement Time (pump pulse and status pulse)
    ''' </summary>
    ''' <param name="MeasData">Return Measured Data </param>
    ''' <param name="sErr">Return Error Message </param>
    ''' <returns>Return False if Error </returns>
    ''' <remarks></remarks>
    Friend Function GetMeasData(ByRef MeasData() As clsABPM.tMeasData, _
                            Optional ByRef sErr As String = "") As Boolean

        Dim iRet As Integer
        ' "01 50 43 33 30 AC 02 44 50 43 30 30 37 30 30 45",
        ' "0B 65 0D 65 11 65 15 65 19 65 21 65 31 01 30 01",
        ' "31 01 30 4C 32 4C 33 4C 34 01 33 04 36 04 30 03",
        ' "30 35 31 4C 31 4C 33 4C 33 4C 33 4C 31 4C 31 4C",
        ' "31 85 75",
        '01 50 43 33 30 AC 02 44 50 43 31 30 45
        'recinfo:
        '2byte:5byte-+15byte -> 2,094 bytes


        'for SendMsg/RcvMsg
        Dim Buff() As Byte
        Dim BuffCnt As Integer
        Dim RcvCmplt As Boolean

        Dim nRtn As Integer
        Dim nLoop As Integer
        Dim nCnt As Integer '# of Data * 22
        Dim ncnt2 As Integer '# of Result

        'Clear Buffer
        iRet = FT_Purge(_FT_Handle, FT_PURGE_RX Or FT_PURGE_TX)

        'Send Request
        AddBcc(MsgGetMeasData)

        ' This exchange passes MAX_TMOUT2 and True to WaitAndRcvtLoop, where every other request
        ' passes MAX_TMOUT and False. The length argument is 6, and the real size of the reply is
        ' read from the reply itself below.
        Do
            iRet = FT_Write_Bytes(_FT_Handle, MsgGetMeasData(0), UBound(MsgGetMeasData) + 1, BuffCnt)
            If iRet <> 0 Then
                sErr = "Err GetMeasData:FT_Write_Bytes:" & Format(iRet)
                WriteLogFile(sErr)
                Exit Function
            End If

            Sleep(SLEEP_INTVAL)

            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT2, MAX_RETRY, SLEEP_INTVAL, True, _
                               nRtn, RcvCmplt, Buff, 6, False) = False Then Exit Function

            Sleep(SLEEP_INTVAL)
        Loop While RcvCmplt = True

        If Buff(0) = 1 And Buff(5) = &H15 Then 'Command Refused
            sErr = "Err GetMeasData:Command Refused(RCV NAK)"
            WriteLogFile(sErr)
            Exit Function
        End If


        ' Indices 10 to 13 must exist before the length field can be read.
        If UBound(Buff) < 13 Then
            sErr = "Err GetMeasData:Lenght of Recieved Message is incomplete"
            WriteLogFile(sErr)
            Exit Function
        End If

        ' Indices 10 to 13 hold a four-digit hex byte count for the records. For example, "0",
        ' "0", "4", "2" gives &H42 = 66 bytes, which is three 22-byte records.
        nCnt = CInt("&H" & Chr(Buff(10)).ToString & Chr(Buff(11)).ToString _
                                    & Chr(Buff(12)).ToString & Chr(Buff(13)).ToString)

        ' Records begin at index 15, so the buffer must reach index 15 plus that count.
        If UBound(Buff) < 15 + nCnt Then
            sErr = "Err GetMeasData:Lenght of Recieved Message is incomplete"
            WriteLogFile(sErr)
            Exit Function
        End If

        '-------------------------------------------
        'Check The buffer
        '-------------------------------------------

        If Buff(6) <> &H2 Or Buff(7) <> &H44 Then
            sErr = "Err GetMeasData:Message is not right"
            WriteLogFile(sErr)
            Exit Function
        End If

        If ChkBcc(Buff, 6) = False Then
            sErr = "Err GetMeasData:Bcc Error"
            WriteLogFile(sErr)
            Exit Function
        End If

        '-------------------------------------------
        'Read the buffer
        '-------------------------------------------
        'clear buffer
        iRet = FT_Purge(_FT_Handle, FT_PURGE_RX Or FT_PURGE_TX)

        'Send ACK
        iRet = FT_Write_Bytes(_FT_Handle, MsgAck(0), UBound(MsgAck) + 1, BuffCnt)
        If iRet <> 0 Then
            'Error
            sErr = "Err GetMeasData:FT_Write_Bytes:" & Format(iRet)
            WriteLogFile(sErr)
            Exit Function
        End If

        ' CInt rounds the quotient to a whole record count: 66 gives 3, and 0 gives 0.
        ncnt2 = CInt(nCnt / 22)

        ' With ncnt2 of 0, ReDim to -1 leaves an empty array and the loop below does not run, so a
        ' device holding no records still returns True.
        ReDim MeasData(ncnt2 - 1)

        ' Record k occupies 22 bytes starting at index 22*k+15, so record 1 starts at index 37.
        ' Ten two-digit hex fields fill the first 20 bytes in the order SysDia, dia, pul, errcode,
        ' eventcode, yy, mm, dd, hh, nn, and the last two bytes are not read.
        For nLoop = 0 To ncnt2 - 1

            MeasData(nLoop).SysDia = CInt("&H" & Chr(Buff(22 * nLoop + 15)).ToString _
                                    & Chr(Buff(22 * nLoop + 16)).ToString)
            MeasData(nLoop).dia = CInt("&H" & Chr(Buff(22 * nLoop + 17)).ToString _
                                    & Chr(Buff(22 * nLoop + 18)).ToString)
            MeasData(nLoop).pul = CInt("&H" & Chr(Buff(22 * nLoop + 19)).ToString _
                                    & Chr(Buff(22 * nLoop + 20)).ToString)
            MeasData(nLoop).errcode = CInt("&H" & Chr(Buff(22 * nLoop + 21)).ToString _
                                    & Chr(Buff(22 * nLoop + 22)).ToString)
            MeasData(nLoop).eventcode = CInt("&H" & Chr(Buff(22 * nLoop + 23)).ToString _
                                    & Chr(Buff(22 * nLoop + 24)).ToString)

            ' As in GetMachTime, the year is an offset added to 1900.
            MeasData(nLoop).yy = CInt("&H" & Chr(Buff(22 * nLoop + 25)).ToString _
                                    & Chr(Buff(22 * nLoop + 26)).ToString) + 1900
            MeasData(nLoop).mm = CInt("&H" & Chr(Buff(22 * nLoop + 27)).ToString _
                                    & Chr(Buff(22 * nLoop + 28)).ToString)
            MeasData(nLoop).dd = CInt("&H" & Chr(Buff(22 * nLoop + 29)).ToString _
                                    & Chr(Buff(22 * nLoop + 30)).ToString)
            MeasData(nLoop).hh = CInt("&H" & Chr(Buff(22 * nLoop + 31)).ToString _
                                    & Chr(Buff(22 * nLoop + 32)).ToString)
            MeasData(nLoop).nn = CInt("&H" & Chr(Buff(22 * nLoop + 33)).ToString _
                                    & Chr(Buff(22 * nLoop + 34)).ToString)

        Next

        GetMeasData = True
    End Function

    ''' <summary>
    ''' TM2431 Erase Data(CPC12)
    ''' </summary>
    ''' <param name="sErr"></param>
    ''' <returns>Return False if Error</returns>
    ''' <remarks>Run if needed</remarks>
    Friend Function EraseData(Optional ByRef sErr As String = "") As Boolean
        Dim iRet As Integer

        'for SendMsg/RcvMsg
        Dim Buff() As Byte
        Dim BuffCnt As Integer
        Dim RcvCmplt As Boolean

        Dim nRtn As Integer
        Dim nLoop As Integer

        'Clear Buffer
        iRet = FT_Purge(_FT_Handle, FT_PURGE_RX Or FT_PURGE_TX)

        AddBcc(MsgEraseData)

        ' A single exchange with 6 as the length argument. Success only requires that the reply is
        ' not a refusal; no data frame or ChkBcc test is made.
        Do
            iRet = FT_Write_Bytes(_FT_Handle, MsgEraseData(0), UBound(MsgEraseData) + 1, BuffCnt)
            If iRet <> 0 Then
                sErr = "Err EraseData:FT_Write_Bytes:" & Format(iRet)
                WriteLogFile(sErr)
                Exit Function
            End If

            Sleep(SLEEP_INTVAL)

            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, _
                                nRtn, RcvCmplt, Buff, 6, False) = False Then Exit Function

            Sleep(SLEEP_INTVAL)

        Loop While RcvCmplt = True

        If Buff(0) = 1 And Buff(5) = &H15 Then 'Command Refused
            sErr = "Err EraseData:Command Refused(RCV NAK)"
            WriteLogFile(sErr)
            Exit Function
        End If


        EraseData = True
    End Function

    ''' <summary>
    ''' TM2431 Get Max Pressure, 1st Pressure, Model Version 
    ''' S-NO: 8, 9, 20
    ''' </summary>
    ''' <param name="nMode">
    '''             1: MsgGetVersion
    '''             2: MsgGetMaxPrs
    '''             3: MsgGetFstPrs</param>
    ''' <param name="sRet">Return Value</param>
    ''' <param name="sErr">Return Error Mesage</param>
    ''' <returns>Return False if Error</returns>
    ''' <remarks></remarks>
    Friend Function GetInfo(ByVal nMode As Short, _
                            ByRef sRet As String, _
                            Optional ByRef sErr As String = "") As Boolean

        Dim iRet As Integer
        ' "01 50 43 33 30 B6 02 44 50 43 30 30 31 38 35 32",
        'for SendMsg/RcvMsg
        Dim Buff() As Byte
        Dim BuffCnt As Integer
        Dim RcvCmplt As Boolean

        Dim nRtn As Integer
        Dim nLoop As Integer

        'Clear Buffer
        iRet = FT_Purge(_FT_Handle, FT_PURGE_RX Or FT_PURGE_TX)

        ' nMode picks which request passes through AddBcc and is written later. Values other than
        ' 1 to 3 return False after the purge, with nothing sent and no sErr set.
        Select Case nMode
            Case 1
                AddBcc(MsgGetVersion)
            Case 2
                AddBcc(MsgGetMaxPrs)
            Case 3
                AddBcc(MsgGetFstPrs)
            Case Else
                Exit Function
        End Select

        ' The same nMode choice is repeated inside the loop, so every resend writes the same
        ' request; the length argument is 20.
        Do
            Select Case nMode
                Case 1
                    iRet = FT_Write_Bytes(_FT_Handle, MsgGetVersion(0), UBound(MsgGetVersion) + 1, BuffCnt)
                Case 2
                    iRet = FT_Write_Bytes(_FT_Handle, MsgGetMaxPrs(0), UBound(MsgGetMaxPrs) + 1, BuffCnt)
                Case 3
                    iRet = FT_Write_Bytes(_FT_Handle, MsgGetFstPrs(0), UBound(MsgGetFstPrs) + 1, BuffCnt)
            End Select

            If iRet <> 0 Then
                sErr = "Err GetInfo:FT_Write_Bytes:" & Format(iRet)
                WriteLogFile(sErr)
                Exit Function
            End If

            Sleep(SLEEP_INTVAL)

            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, _
                                nRtn, RcvCmplt, Buff, 20, False) = False Then Exit Function

            Sleep(SLEEP_INTVAL)
        Loop While RcvCmplt = True


        ' The refusal is checked before the length, so a six-byte refusal is reported as a refusal
        ' rather than as a short message.
        If Buff(0) = 1 And Buff(5) = &H15 Then 'Command Refused
            sErr = "Err GetInfo:Command Refused(RCV NAK)"
            WriteLogFile(sErr)
            Exit Function
        End If

        ' A 20-byte reply (UBound 19) is needed for the four characters read at indices 15 to 18.
        If UBound(Buff) < 19 Then
            sErr = "Err GetInfo:Lenght of Recieved Message is incomplete"
            WriteLogFile(sErr)
            Exit Function
        End If

        If Buff(6) <> &H2 Or _
            Buff(7) <> &H44 Or _
            Buff(13) <> &H41 <> Buff(14) = &H30 Then
            sErr = "Err GetInfo:Message is not right"
            WriteLogFile(sErr)
            Exit Function
        End If

        If ChkBcc(Buff, 6) = False Then
            sErr = "Err GetInfo:Bcc Error"
            WriteLogFile(sErr)
            Exit Function
        End If

        'Send ACK
        iRet = FT_Write_Bytes(_FT_Handle, MsgAck(0), UBound(MsgAck) + 1, BuffCnt)
        If iRet <> 0 Then
            sErr = "Err GetInfo:FT_Write_Bytes:" & Format(iRet)
            WriteLogFile(sErr)
            Exit Function
        End If

        ' The returned value is the four raw characters at indices 15 to 18, kept as text without
        ' hex conversion.
        sRet = Chr(Buff(15)).ToString _
                & Chr(Buff(16)).ToString & Chr(Buff(17)).ToString & Chr(Buff(18)).ToString

        GetInfo = True
    End Function


    ''' <summary>
    '''  TM2431 Start Measurement in One Day Timer
    '''  S-NO: 40
    '''  Command: S-Meas (CPC40)
    '''  
    '''  Comment:
    '''  Maximum 6 times measurement in a day
    '''  Manual-
    '''     [S-Meas]Start Automatic (one day)
    '''     The communication software starts sending set time signals via the interface when analysis starts. Power is supplied, and from 6 to 8 seconds later, measurement is started. Measurement starts at a fixed time set previously by the sctup signals. The communication software completely erases all the measured data set in the hypertension monitor. The hypertension monitor enters a sleep state from immediately after the start command is received until measurement is actually started to provide an energy saving effect. During that time, the [hold] switch on the hypertension monitor is out of order.
    '''
    ''' </summary>
    ''' <param name="sErr">Return Error Message</param>
    ''' <returns>Return False if Error</returns>
    ''' <remarks></remarks>
    Friend Function StartMeas(Optional ByRef sErr As String = "") As Boolean
        Dim iRet As Integer

        'for SendMsg/RcvMsg
        Dim Buff() As Byte
        Dim BuffCnt As Integer
        Dim RcvCmplt As Boolean

        Dim nRtn As Integer
        Dim nLoop As Integer

        'Clear Buffer
        iRet = FT_Purge(_FT_Handle, FT_PURGE_RX Or FT_PURGE_TX)

        AddBcc(MsgStartMeas)

        ' Like EraseData, this is one short exchange judged only on the refusal check.
        Do
            iRet = FT_Write_Bytes(_FT_Handle, MsgStartMeas(0), UBound(MsgStartMeas) + 1, BuffCnt)
            If iRet <> 0 Then
                sErr = "Err StartMeas:FT_Write_Bytes:" & Format(iRet)
                WriteLogFile(sErr)
                Exit Function
            End If

            Sleep(SLEEP_INTVAL)

            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, _
                                nRtn, RcvCmplt, Buff, 6, False) = False Then Exit Function

            Sleep(SLEEP_INTVAL)

        Loop While RcvCmplt = True

        If Buff(0) = 1 And Buff(5) = &H15 Then 'Command Refused
            sErr = "Err StartMeas:Command Refused(RCV NAK)"
            WriteLogFile(sErr)
            Exit Function
        End If

        StartMeas = True
    End Function

    ''' <summary>
    '''  TM2431 Stop Measure
    '''  S-No: 45
    '''  Command: S-Meas (CPC45)
    '''  
    '''  Comment:
    '''   If command to stop is received , all records of data in ABPM will be erased.
    '''   Stopping needs to be done if ABPM error has been detected or something has to be changed .
    ''' </summary>
    ''' <param name="sErr">Return Error Message</param>
    ''' <returns>Return False if Error</returns>
    ''' <remarks></remarks>
    Friend Function StopMeas(Optional ByRef sErr As String = "") As Boolean
        Dim iRet As Integer

        'for SendMsg/RcvMsg
        Dim Buff() As Byte
        Dim BuffCnt As Integer
        Dim RcvCmplt As Boolean

        Dim nRtn As Integer
        Dim nLoop As Integer

        'Clear Buffer
        iRet = FT_Purge(_FT_Handle, FT_PURGE_RX Or FT_PURGE_TX)

        AddBcc(MsgStopMeas)

        ' Same exchange shape as StartMeas, using its own request array.
        Do
            iRet = FT_Write_Bytes(_FT_Handle, MsgStopMeas(0), UBound(MsgStopMeas) + 1, BuffCnt)
            If iRet <> 0 Then
                sErr = "Err StopMeas:FT_Write_Bytes:" & Format(iRet)
                WriteLogFile(sErr)
                Exit Function
            End If

            Sleep(SLEEP_INTVAL)

            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, _
                                nRtn, RcvCmplt, Buff, 6, False) = False Then Exit Function

            Sleep(SLEEP_INTVAL)

        Loop While RcvCmplt = True

        If Buff(0) = 1 And Buff(5) = &H15 Then 'Command Refused
            sErr = "Err StopMeas:Command Refused(RCV NAK)"
            WriteLogFile(sErr)
            Exit Function
        End If

        StopMeas = True
    End Function

End Class
