' Drives a measuring device over a handle opened elsewhere, calling the FT_ routines, AddBcc,
' ChkBcc and WaitAndRcvtLoop from modABPM. Each command follows one pattern: it purges the handle,
' runs AddBcc on a byte array held in a field, writes it, and calls WaitAndRcvtLoop again and
' again while that call sets bRetry. Commands that read data then check the reply's length, fixed
' bytes and ChkBcc, write MsgAck, and decode fields sent as pairs of ASCII hex digits. Commands
' that write data send a short command frame and then a data frame, and each frame must be
' accepted. SetHandle must come first and OpenPort second, because every other command returns
' False until OpenPort sets bOpenPort.
Imports CommABPM.modABPM

Public Class clsUB511
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' OpenStatus and CloseStatus are raised only by OpenPort and ClosePort. They carry the same
    ''' result and error text as the return value and sErr, and OpenStatus also carries the fixed
    ''' kind string.
    ''' </summary>
    Public Event OpenStatus(ByVal bRet As Boolean, ByVal sErr As String, ByVal sKind As String)
    Public Event CloseStatus(ByVal bRet As Boolean, ByVal sErr As String)

    ''' <summary>
    ''' These values go unchanged to WaitAndRcvtLoop and Sleep. MAX_TMOUT2 replaces MAX_TMOUT only
    ''' in GetMeasData.
    ''' </summary>
    Private Const MAX_RETRY As Integer = 3
    Private Const MAX_TMOUT As Integer = 3000
    Private Const MAX_TMOUT2 As Integer = 15000
    Private Const SLEEP_INTVAL As Integer = 100

    ''' <summary>
    ''' Replies are judged against these two frames. A reply counts as refused when its first and
    ''' sixth bytes match the first and last bytes of MsgNAK. MsgAck is written back after each data
    ''' reply has been checked.
    ''' </summary>
    Private MsgAck() As Byte = {&H1S, &H50S, &H43S, &H35S, &H30S, &H6S}
    Private MsgNAK() As Byte = {&H1S, &H50S, &H43S, &H35S, &H30S, &H15S}
    ''' <summary>
    ''' Command frames are instance fields that are reused. AddBcc runs on the same array every time
    ''' a command is sent, so calls that overlap on one instance would share these bytes.
    ''' </summary>
    Private MsgOpenPort() As Byte = {&H2S, &H43S, &H50S, &H43S, &H30S, &H35S, &H0S}
    Private MsgClosePort() As Byte = {&H2S, &H43S, &H50S, &H43S, &H30S, &H34S, &H0S}
    Private MsgStartMeas() As Byte = {&H2S, &H43S, &H50S, &H43S, &H34S, &H30S, &H0S}
    Private MsgGetTime() As Byte = {&H2S, &H43S, &H50S, &H43S, &H31S, &H33S, &H0S}
    Private MsgSetTime1() As Byte = {&H2S, &H43S, &H50S, &H43S, &H33S, &H31S, &H0S}
    ''' <summary>
    ''' Data-frame template for SetMachTime, which overwrites positions 9 to 18 on each call before
    ''' AddBcc runs.
    ''' </summary>
    Private MsgSetTime2() As Byte = {&H2S, &H44S, &H50S, &H43S, &H30S, &H30S, &H30S, &H41S, &H30S, _
    &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S}
    Private MsgGetID() As Byte = {&H2S, &H43S, &H50S, &H43S, &H77S, &H70S, &H0S}
    Private MsgSetID1() As Byte = {&H2S, &H43S, &H50S, &H43S, &H77S, &H71S, &H0S}
    ''' <summary>
    ''' Data-frame template for SetIDNumber. Positions 9 to 18 receive the ten ID characters in
    ''' reverse order.
    ''' </summary>
    Private MsgSetID2() As Byte = {&H2S, &H44S, &H50S, &H43S, &H30S, &H30S, &H30S, &H41S, &H30S, _
    &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S}
    Private MsgGetAlarm() As Byte = {&H2S, &H43S, &H50S, &H43S, &H31S, &H31S, &H0S}
    Private MsgSetAlarm1() As Byte = {&H2S, &H43S, &H50S, &H43S, &H33S, &H30S, &H0S}
    ''' <summary>
    ''' Data-frame template for SetAlarmInfo. Positions 17 to 40 hold six hour/minute pairs, two
    ''' bytes per value.
    ''' </summary>
    Private MsgSetAlarm2() As Byte = {&H2S, &H44S, &H50S, &H43S, &H30S, &H30S, &H32S, &H32S, &H30S, &H30S, &H30S, &H30S, _
        &H30S, &H30S, &H30S, &H30S, &H30S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, _
         &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S, &H0S}
    Private MsgGetMeasData() As Byte = {&H2S, &H43S, &H50S, &H43S, &H31S, &H30S, &H0S}
    Private MsgEraseData() As Byte = {&H2S, &H43S, &H50S, &H43S, &H31S, &H32S, &H0S}

    ''' <summary>
    ''' Handle passed to every FT_ call. It is set only through SetHandle and is never opened or
    ''' closed here.
    ''' </summary>
    Private _FT_Handle As Integer
    ''' <summary>
    ''' Gate checked at the start of every command except OpenPort and ClosePort. OpenPort sets it
    ''' on success or in kick mode, and ClosePort clears it whatever the outcome.
    ''' </summary>
    Private bOpenPort As Boolean

#Region " Component Designer generated code "

    ''' <summary>
    ''' Designer constructor. It runs the parameterless constructor and then registers this
    ''' component with the container, so the container's disposal also reaches it.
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
    ''' Only the designer's components container is disposed here. The handle in _FT_Handle is left
    ''' untouched.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' Must be set before OpenPort, because every command writes to and purges this handle.
    ''' </summary>
    Friend WriteOnly Property SetHandle() As Integer
        Set(ByVal Value As Integer)
            _FT_Handle = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns True only if the reply's sixth byte equals the last byte of MsgAck and its second
    ''' and third bytes are &amp;H35 and &amp;H30. All exits go through EXIT_FUNC, so OpenStatus is
    ''' raised even when a write fails or WaitAndRcvtLoop returns False. In those two cases sErr
    ''' holds the write error or is left as it was.
    ''' </summary>
    Friend Function OpenPort(ByVal bKickMode As Boolean, Optional ByRef sErr As String = "") As Boolean
        Dim iRet As Integer
        Dim lBytesWritten, lBytesReturned As Integer
        Dim bRetry As Boolean
        Dim iRetMsg() As Byte

        OpenPort = False

        ' Kick mode marks the port open with no exchange at all, so later commands are sent
        ' without any identity check.
        If bKickMode = True Then
            OpenPort = True
            bOpenPort = True
            sErr = ""
            GoTo EXIT_FUNC
        End If

        FT_Purge(_FT_Handle, 3)

        ' AddBcc runs once, before the loop, so each resend inside the loop writes exactly the
        ' same bytes.
        AddBcc(MsgOpenPort)
        Do
            ' The open frame is written twice, with a sleep after each write, before the reply is
            ' awaited. A failure on either write ends the call with bOpenPort unchanged.
            iRet = FT_Write_Bytes(_FT_Handle, MsgOpenPort(0), UBound(MsgOpenPort) + 1, lBytesWritten)
            If iRet <> 0 Then
                sErr = "Err OpenPort:FT_Write_Bytes:" + Format(iRet)
                WriteLogFile(sErr)
                GoTo EXIT_FUNC
            End If
            Sleep(SLEEP_INTVAL)

            iRet = FT_Write_Bytes(_FT_Handle, MsgOpenPort(0), UBound(MsgOpenPort) + 1, lBytesWritten)
            If iRet <> 0 Then
                sErr = "Err OpenPort:FT_Write_Bytes:" + Format(iRet)
                WriteLogFile(sErr)
                GoTo EXIT_FUNC
            End If
            Sleep(SLEEP_INTVAL)

            ' A 6-byte reply is expected. A False result leaves OpenPort False and skips the byte
            ' checks, so iRetMsg is never indexed when nothing was received.
            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, lBytesReturned, bRetry, iRetMsg, 6, False) = False Then
                GoTo EXIT_FUNC
            End If
            Sleep(SLEEP_INTVAL)
        Loop While bRetry = True

        ' Only the sixth byte decides between accepted and refused. Any value other than the last
        ' byte of MsgAck is reported as "Rcv NAK".
        If iRetMsg(5) = &H6S Then
            OpenPort = True
            bOpenPort = True
            sErr = ""
        Else
            OpenPort = False
            bOpenPort = False
            sErr = "Rcv NAK"
        End If
        ' This identity check runs after the acknowledgement check and overrides it. An
        ' acknowledged reply with the wrong second or third byte still fails, and sErr becomes
        ' "Not UB-511USB".
        If iRetMsg(1) <> &H35S Or iRetMsg(2) <> &H30S Then
            OpenPort = False
            bOpenPort = False
            sErr = "Not UB-511USB"
        End If
' Reached on success and on every failure, so listeners always receive the final result and sErr.
EXIT_FUNC:
        RaiseEvent OpenStatus(OpenPort, sErr, "UB-511USB")
    End Function

    ''' <summary>
    ''' Sorts the sixth reply byte three ways: the MsgAck value, the MsgNAK value, or anything else.
    ''' </summary>
    Friend Function ClosePort(Optional ByRef sErr As String = "") As Boolean
        Dim iRet As Integer
        Dim lBytesWritten, lBytesReturned As Integer
        Dim bRetry As Boolean
        Dim iRetMsg() As Byte

        ClosePort = False

        FT_Purge(_FT_Handle, 3)

        AddBcc(MsgClosePort)
        Do
            iRet = FT_Write_Bytes(_FT_Handle, MsgClosePort(0), UBound(MsgClosePort) + 1, lBytesWritten)
            If iRet <> 0 Then
                sErr = "Err ClosePort:FT_Write_Bytes:" + Format(iRet)
                WriteLogFile(sErr)
                GoTo EXIT_FUNC
            End If
            Sleep(SLEEP_INTVAL)

            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, lBytesReturned, bRetry, iRetMsg, 6, False) = False Then
                GoTo EXIT_FUNC
            End If
            Sleep(SLEEP_INTVAL)
        Loop While bRetry = True

        If iRetMsg(5) = &H6S Then
            sErr = ""
            ClosePort = True
        ElseIf iRetMsg(5) = &H15S Then
            sErr = "Rcv NAK"
            ClosePort = False
        Else
            sErr = "Rcv ?"
            ClosePort = False
        End If
' CloseStatus is raised before bOpenPort is cleared. bOpenPort is cleared even after a failed
' write or a failed wait, so further commands are refused until OpenPort succeeds again.
EXIT_FUNC:
        RaiseEvent CloseStatus(ClosePort, sErr)
        bOpenPort = False
    End Function

    ''' <summary>
    ''' Sends the start command and treats any 6-byte reply as success unless it matches MsgNAK's
    ''' first and last bytes.
    ''' </summary>
    Friend Function StartMeas(Optional ByRef sErr As String = "") As Boolean
        Dim iRet As Integer
        Dim lBytesWritten, lBytesReturned As Integer
        Dim bRetry As Boolean
        Dim iRetMsg() As Byte

        StartMeas = False

        ' When the port is not open, the call returns False without setting sErr or writing to the
        ' log. The same holds for every command below.
        If bOpenPort = False Then
            Exit Function
        End If

        FT_Purge(_FT_Handle, 3)

        AddBcc(MsgStartMeas)
        Do
            iRet = FT_Write_Bytes(_FT_Handle, MsgStartMeas(0), UBound(MsgStartMeas) + 1, lBytesWritten)
            If iRet <> 0 Then
                sErr = "Err StartMeas:FT_Write_Bytes:" + Format(iRet)
                WriteLogFile(sErr)
                Exit Function
            End If
            Sleep(SLEEP_INTVAL)

            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, lBytesReturned, bRetry, iRetMsg, 6, False) = False Then
                Exit Function
            End If
            Sleep(SLEEP_INTVAL)
        Loop While bRetry = True

        If iRetMsg(0) = &H1S And iRetMsg(5) = &H15S Then
            sErr = "Err StartMeas:Command Refused(RCV NAK)"
            WriteLogFile(sErr)
            Exit Function
        End If

        StartMeas = True
    End Function

    ''' <summary>
    ''' Reads the device clock from a 26-byte reply. Bytes 15 to 24 hold five pairs of hex digits in
    ''' the order year offset, month, day, hour, minute, and seconds are always 0.
    ''' </summary>
    Friend Function GetMachTime(ByRef dtMachTime As Date, Optional ByRef sErr As String = "") As Boolean
        Dim iRet As Integer
        Dim lBytesWritten, lBytesReturned As Integer
        Dim bRetry As Boolean
        Dim iRetMsg() As Byte

        GetMachTime = False

        If bOpenPort = False Then
            Exit Function
        End If

        FT_Purge(_FT_Handle, 3)

        AddBcc(MsgGetTime)
        Do
            iRet = FT_Write_Bytes(_FT_Handle, MsgGetTime(0), UBound(MsgGetTime) + 1, lBytesWritten)
            If iRet <> 0 Then
                sErr = "Err GetMachTime:FT_Write_Bytes:" + Format(iRet)
                WriteLogFile(sErr)
                Exit Function
            End If
            Sleep(SLEEP_INTVAL)

            ' The reply is expected to be 26 bytes: a 6-byte acknowledgement followed by a 20-byte
            ' data frame starting at index 6.
            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, lBytesReturned, bRetry, iRetMsg, 26, False) = False Then
                Exit Function
            End If
            Sleep(SLEEP_INTVAL)
        Loop While bRetry = True

        If iRetMsg(0) = &H1S And iRetMsg(5) = &H15S Then
            sErr = "Err GetMachTime:Command Refused(RCV NAK)"
            WriteLogFile(sErr)
            Exit Function
        End If

        ' UBound 25 means 26 bytes, the smallest reply whose fields can all be indexed below.
        If UBound(iRetMsg) < 25 Then
            sErr = "Err GetMachTime:Lenght of Recieved Message is incomplete"
            WriteLogFile(sErr)
            Exit Function
        End If
        ' Fixed bytes of the data frame: index 6 and 7 open it, and index 13 and 14 must equal
        ' &H41 and &H30. ChkBcc then checks the frame from index 6 onward.
        If iRetMsg(6) <> &H2S Or iRetMsg(7) <> &H44S Or iRetMsg(13) <> &H41S Or iRetMsg(14) <> &H30S Then
            sErr = "Err GetMachTime:Message is not right"
            WriteLogFile(sErr)
            Exit Function
        End If
        If ChkBcc(iRetMsg, 6) = False Then
            sErr = "Err GetMachTime:Bcc Error"
            WriteLogFile(sErr)
            Exit Function
        End If

        'Send ACK
        iRet = FT_Write_Bytes(_FT_Handle, MsgAck(0), UBound(MsgAck) + 1, lBytesWritten)
        If iRet <> 0 Then
            sErr = "Err GetMachTime:FT_Write_Bytes:" + Format(iRet)
            WriteLogFile(sErr)
            Exit Function
        End If

        'convert returned machine time
        Dim sHh, sMm, sDd, sMo, sYy As String
        Dim nYyTmp As Integer
        Dim ci As System.Globalization.CultureInfo
        Dim sCulture As String

        ' Each field is two ASCII hex digits. For example, the characters '7' and 'B' give &H7B =
        ' 123, and 123 + 1900 gives year 2023. A character that is not a hex digit makes CInt
        ' throw.
        nYyTmp = CInt("&H" + Chr(iRetMsg(15)).ToString + Chr(iRetMsg(16)).ToString)
        sYy = Format(nYyTmp + 1900, "0000")
        sMo = Format(CInt("&H" + Chr(iRetMsg(17)).ToString + Chr(iRetMsg(18)).ToString), "00")
        sDd = Format(CInt("&H" + Chr(iRetMsg(19)).ToString + Chr(iRetMsg(20)).ToString), "00")
        sHh = Format(CInt("&H" + Chr(iRetMsg(21)).ToString + Chr(iRetMsg(22)).ToString), "00")
        sMm = Format(CInt("&H" + Chr(iRetMsg(23)).ToString + Chr(iRetMsg(24)).ToString), "00")

        ' The culture name comes from sLang, plus "-" and sArea when sArea is not empty, for
        ' example "en-US". The CultureInfo constructor throws for a name it does not recognise.
        sCulture = sLang + IIf(sArea <> "", "-" + sArea, "")
        ci = New System.Globalization.CultureInfo(sCulture, True)
        ' Each branch builds a string in the layout its format pattern expects, so every path
        ' yields the same year, month, day, hour and minute. ParseExact throws on values such as
        ' month 13 or day 32.
        Select Case sLang
            Case "ja"
                dtMachTime = Date.ParseExact(sYy + "/" + sMo + "/" + sDd + " " + sHh + ":" + sMm + ":00", "yyyy/MM/dd HH:mm:00", ci, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
            Case "en"
                Select Case sArea
                    Case "US"
                        dtMachTime = Date.ParseExact(sMo + "-" + sDd + "-" + sYy + " " + sHh + ":" + sMm + ":00", "MM-dd-yyyy HH:mm:00", ci, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
                    Case Else
                        dtMachTime = Date.ParseExact(sDd + "-" + sMo + "-" + sYy + " " + sHh + ":" + sMm + ":00", "dd-MM-yyyy HH:mm:00", ci, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
                End Select
            Case "fr", "es"
                dtMachTime = Date.ParseExact(sDd + "-" + sMo + "-" + sYy + " " + sHh + ":" + sMm + ":00", "dd-MM-yyyy HH:mm:00", ci, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
            Case Else
                ' Any other language skips string parsing and builds the Date directly.
                ' Out-of-range components throw ArgumentOutOfRangeException here.
                dtMachTime = New Date(CInt(sYy), CInt(sMo), CInt(sDd), CInt(sHh), CInt(sMm), 0)
        End Select

        ' Success is reported only after MsgAck has been written and the date has been built.
        GetMachTime = True
    End Function

    ''' <summary>
    ''' Encodes dtSet into MsgSetTime2 and sends the two frames in order: MsgSetTime1 first, then
    ''' the data frame once the first has been accepted.
    ''' </summary>
    Friend Function SetMachTime(ByVal dtSet As Date, Optional ByRef sErr As String = "") As Boolean
        Dim iRet As Integer
        Dim lBytesWritten, lBytesReturned As Integer
        Dim bRetry As Boolean
        Dim iRetMsg() As Byte
        Dim sDd, sHh, sNn, sYy, sMm As String

        SetMachTime = False

        If bOpenPort = False Then
            Exit Function
        End If

        'convert DateTime to input time
        sYy = Right("00" + Hex(CDbl(Format(dtSet, "yyyyy")) - 1900), 2)
        ' Every field becomes two uppercase hex digits. For the year, the "yyyyy" format gives
        ' "02024", minus 1900 is 124, and Hex gives "7C". For minute 5, Hex gives "5", "00" + "5"
        ' is "005", and Right keeps "05". Right always keeps only the last two digits.
        sMm = Right("00" + Hex(CInt(Format(dtSet, "MM"))), 2)
        sDd = Right("00" + Hex(CInt(Format(dtSet, "dd"))), 2)
        sHh = Right("00" + Hex(CInt(Format(dtSet, "HH"))), 2)
        sNn = Right("00" + Hex(CInt(Format(dtSet, "mm"))), 2)

        ' Each hex digit is stored as its character code, so "7C" fills positions 9 and 10 with
        ' the codes of '7' and 'C'.
        MsgSetTime2(9) = Asc(Left(sYy, 1))
        MsgSetTime2(10) = Asc(Right(sYy, 1))
        MsgSetTime2(11) = Asc(Left(sMm, 1))
        MsgSetTime2(12) = Asc(Right(sMm, 1))
        MsgSetTime2(13) = Asc(Left(sDd, 1))
        MsgSetTime2(14) = Asc(Right(sDd, 1))
        MsgSetTime2(15) = Asc(Left(sHh, 1))
        MsgSetTime2(16) = Asc(Right(sHh, 1))
        MsgSetTime2(17) = Asc(Left(sNn, 1))
        MsgSetTime2(18) = Asc(Right(sNn, 1))

        ' AddBcc runs on both frames after the date bytes are in place, so anything it writes
        ' covers the new values.
        AddBcc(MsgSetTime1)
        AddBcc(MsgSetTime2)

        ' Here the purge happens after the frames are built, unlike the read commands, where it
        ' comes first. In both cases it runs before the first write.
        FT_Purge(_FT_Handle, 3)

        Do
            iRet = FT_Write_Bytes(_FT_Handle, MsgSetTime1(0), UBound(MsgSetTime1) + 1, lBytesWritten)
            If iRet <> 0 Then
                sErr = "Err SetMachTime:FT_Write_Bytes:" + Format(iRet)
                WriteLogFile(sErr)
                Exit Function
            End If
            Sleep(SLEEP_INTVAL)

            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, lBytesReturned, bRetry, iRetMsg, 6, False) = False Then
                Exit Function
            End If
            Sleep(SLEEP_INTVAL)
        Loop While bRetry = True

        ' A refusal of the command frame ends the call before the data frame is sent.
        If iRetMsg(0) = &H1S And iRetMsg(5) = &H15S Then
            sErr = "Err SetMachTime:Command Refused(RCV NAK)"
            WriteLogFile(sErr)
            Exit Function
        End If

        ' lBytesReturned is reset before the second exchange so the count from the first reply is
        ' not carried over.
        lBytesReturned = 0
        Do
            iRet = FT_Write_Bytes(_FT_Handle, MsgSetTime2(0), UBound(MsgSetTime2) + 1, lBytesWritten)
            If iRet <> 0 Then
                sErr = "Err SetMachTime:FT_Write_Bytes:" + Format(iRet)
                WriteLogFile(sErr)
                Exit Function
            End If
            Sleep(SLEEP_INTVAL)

            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, lBytesReturned, bRetry, iRetMsg, 6, False) = False Then
                Exit Function
            End If
            Sleep(SLEEP_INTVAL)
        Loop While bRetry = True

        If iRetMsg(0) = &H1S And iRetMsg(5) = &H15S Then
            sErr = "Err SetMachTime:Command Refused(RCV NAK)"
            WriteLogFile(sErr)
            Exit Function
        End If

        SetMachTime = True
    End Function

    ''' <summary>
    ''' Reads a 10-character ID from a 26-byte reply, using the same length, fixed-byte and ChkBcc
    ''' checks as GetMachTime.
    ''' </summary>
    Friend Function GetIDNumber(ByRef sIDNumber As String, Optional ByRef sErr As String = "") As Boolean
        Dim iRet As Integer
        Dim lBytesWritten, lBytesReturned As Integer
        Dim bRetry As Boolean
        Dim iRetMsg() As Byte

        GetIDNumber = False

        If bOpenPort = False Then
            Exit Function
        End If

        FT_Purge(_FT_Handle, 3)

        AddBcc(MsgGetID)
        Do
            iRet = FT_Write_Bytes(_FT_Handle, MsgGetID(0), UBound(MsgGetID) + 1, lBytesWritten)
            If iRet <> 0 Then
                sErr = "Err GetIDNumber:FT_Write_Bytes:" + Format(iRet)
                WriteLogFile(sErr)
                Exit Function
            End If
            Sleep(SLEEP_INTVAL)

            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, lBytesReturned, bRetry, iRetMsg, 26, False) = False Then
                Exit Function
            End If
            Sleep(SLEEP_INTVAL)
        Loop While bRetry = True

        If iRetMsg(0) = &H1S And iRetMsg(5) = &H15S Then
            sErr = "Err GetIDNumber:Command Refused(RCV NAK)"
            WriteLogFile(sErr)
            Exit Function
        End If

        If UBound(iRetMsg) < 25 Then
            sErr = "Err GetIDNumber:Lenght of Recieved Message is incomplete"
            WriteLogFile(sErr)
            Exit Function
        End If
        If iRetMsg(6) <> &H2S Or iRetMsg(7) <> &H44S Or _
           iRetMsg(13) <> &H41S Or iRetMsg(14) <> &H30S Then
            sErr = "Err GetIDNumber:Message is not right"
            WriteLogFile(sErr)
            Exit Function
        End If
        If ChkBcc(iRetMsg, 6) = False Then
            sErr = "Err GetIDNumber:Bcc Error"
            WriteLogFile(sErr)
            Exit Function
        End If

        'Send ACK
        iRet = FT_Write_Bytes(_FT_Handle, MsgAck(0), UBound(MsgAck) + 1, lBytesWritten)
        If iRet <> 0 Then
            sErr = "Err GetIDNumber:FT_Write_Bytes:" + Format(iRet)
            WriteLogFile(sErr)
            Exit Function
        End If

        ' The characters are read from index 24 down to 15. This mirrors SetIDNumber, which stores
        ' the first character at position 18 and the last at 9. The bytes are used as characters
        ' directly, without hex decoding.
        sIDNumber = Chr(iRetMsg(24)).ToString + Chr(iRetMsg(23)).ToString + Chr(iRetMsg(22)).ToString + Chr(iRetMsg(21)).ToString + _
                    Chr(iRetMsg(20)).ToString + Chr(iRetMsg(19)).ToString + Chr(iRetMsg(18)).ToString + Chr(iRetMsg(17)).ToString + _
                    Chr(iRetMsg(16)).ToString + Chr(iRetMsg(15)).ToString

        GetIDNumber = True
    End Function

    ''' <summary>
    ''' Needs at least 10 characters. Only the first ten are sent, and any beyond that are ignored.
    ''' </summary>
    Friend Function SetIDNumber(ByVal sIDNumber As String, Optional ByRef sErr As String = "") As Boolean
        Dim iRet As Integer
        Dim lBytesWritten, lBytesReturned As Integer
        Dim bRetry As Boolean
        Dim iRetMsg() As Byte

        SetIDNumber = False

        If bOpenPort = False Then
            Exit Function
        End If

        ' A shorter ID returns False without setting sErr or touching the port.
        If sIDNumber.Length < 10 Then
            Exit Function
        End If

        ' Character 1 goes to position 18 and character 10 to position 9, which reverses the order
        ' on the wire. For example, "ABCDEFGHIJ" is sent as J, I, H and so on down to A.
        MsgSetID2(18) = AscW(Mid(sIDNumber, 1, 1))
        MsgSetID2(17) = AscW(Mid(sIDNumber, 2, 1))
        MsgSetID2(16) = AscW(Mid(sIDNumber, 3, 1))
        MsgSetID2(15) = AscW(Mid(sIDNumber, 4, 1))
        MsgSetID2(14) = AscW(Mid(sIDNumber, 5, 1))
        MsgSetID2(13) = AscW(Mid(sIDNumber, 6, 1))
        MsgSetID2(12) = AscW(Mid(sIDNumber, 7, 1))
        MsgSetID2(11) = AscW(Mid(sIDNumber, 8, 1))
        MsgSetID2(10) = AscW(Mid(sIDNumber, 9, 1))
        MsgSetID2(9) = AscW(Mid(sIDNumber, 10, 1))

        ' The command frame goes first and the data frame second. Each is resent while
        ' WaitAndRcvtLoop sets bRetry, and a refusal of either ends the call.
        AddBcc(MsgSetID1)
        AddBcc(MsgSetID2)

        FT_Purge(_FT_Handle, 3)

        Do
            iRet = FT_Write_Bytes(_FT_Handle, MsgSetID1(0), UBound(MsgSetID1) + 1, lBytesWritten)
            If iRet <> 0 Then
                sErr = "Err SetIDNumber:FT_Write_Bytes:" + Format(iRet)
                WriteLogFile(sErr)
                Exit Function
            End If
            Sleep(SLEEP_INTVAL)

            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, lBytesReturned, bRetry, iRetMsg, 6, False) = False Then
                Exit Function
            End If
            Sleep(SLEEP_INTVAL)
        Loop While bRetry = True

        If iRetMsg(0) = &H1S And iRetMsg(5) = &H15S Then
            sErr = "Err SetIDNumber:Command Refused(RCV NAK)"
            WriteLogFile(sErr)
            Exit Function
        End If

        lBytesReturned = 0
        Do
            iRet = FT_Write_Bytes(_FT_Handle, MsgSetID2(0), UBound(MsgSetID2) + 1, lBytesWritten)
            If iRet <> 0 Then
                sErr = "Err SetIDNumber:FT_Write_Bytes:" + Format(iRet)
                WriteLogFile(sErr)
                Exit Function
            End If
            Sleep(SLEEP_INTVAL)

            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, lBytesReturned, bRetry, iRetMsg, 6, False) = False Then
                Exit Function
            End If
            Sleep(SLEEP_INTVAL)
        Loop While bRetry = True

        If iRetMsg(0) = &H1S And iRetMsg(5) = &H15S Then
            sErr = "Err SetIDNumber:Command Refused(RCV NAK)"
            WriteLogFile(sErr)
            Exit Function
        End If

        SetIDNumber = True
    End Function

    ''' <summary>
    ''' Reads six alarm times from a 50-byte reply. Only the fixed bytes at index 6 and 7, the
    ''' length and ChkBcc are checked before decoding.
    ''' </summary>
    Friend Function GetAlarmInfo(ByRef TimeSet As clsABPM.tTimeSet, Optional ByRef sErr As String = "") As Boolean
        Dim iRet As Integer
        Dim lBytesWritten, lBytesReturned As Integer
        Dim bRetry As Boolean
        Dim iRetMsg() As Byte

        GetAlarmInfo = False

        If bOpenPort = False Then
            Exit Function
        End If

        FT_Purge(_FT_Handle, 3)

        AddBcc(MsgGetAlarm)
        Do
            iRet = FT_Write_Bytes(_FT_Handle, MsgGetAlarm(0), UBound(MsgGetAlarm) + 1, lBytesWritten)
            If iRet <> 0 Then
                sErr = "Err GetAlarmInfo:FT_Write_Bytes:" + Format(iRet)
                WriteLogFile(sErr)
                Exit Function
            End If
            Sleep(SLEEP_INTVAL)

            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, lBytesReturned, bRetry, iRetMsg, 50, False) = False Then
                Exit Function
            End If
            Sleep(SLEEP_INTVAL)
        Loop While bRetry = True

        If iRetMsg(0) = &H1S And iRetMsg(5) = &H15S Then
            sErr = "Err GetAlarmInfo:Command Refused(RCV NAK)"
            WriteLogFile(sErr)
            Exit Function
        End If

        ' UBound 49 means 50 bytes, enough to index byte 46, the last minute digit read below.
        If UBound(iRetMsg) < 49 Then
            sErr = "Err GetAlarmInfo:Lenght of Recieved Message is incomplete"
            WriteLogFile(sErr)
            Exit Function
        End If
        If iRetMsg(6) <> &H2S Or iRetMsg(7) <> &H44S Then
            sErr = "Err GetAlarmInfo:Message is not right"
            WriteLogFile(sErr)
            Exit Function
        End If
        If ChkBcc(iRetMsg, 6) = False Then
            sErr = "Err GetAlarmInfo:Bcc Error"
            WriteLogFile(sErr)
            Exit Function
        End If

        'Send ACK
        iRet = FT_Write_Bytes(_FT_Handle, MsgAck(0), UBound(MsgAck) + 1, lBytesWritten)
        If iRet <> 0 Then
            sErr = "Err GetAlarmInfo:FT_Write_Bytes:" + Format(iRet)
            WriteLogFile(sErr)
            Exit Function
        End If

        ' Pairs of hex digits from index 23 to 46 fill hour1/min1 through hour6/min6. For example,
        ' '0' and 'C' give 12. Bytes 15 to 22 are not read.
        TimeSet.hour1 = CInt("&H" + Chr(iRetMsg(23)).ToString + Chr(iRetMsg(24)).ToString)
        TimeSet.min1 = CInt("&H" + Chr(iRetMsg(25)).ToString + Chr(iRetMsg(26)).ToString)
        TimeSet.hour2 = CInt("&H" + Chr(iRetMsg(27)).ToString + Chr(iRetMsg(28)).ToString)
        TimeSet.min2 = CInt("&H" + Chr(iRetMsg(29)).ToString + Chr(iRetMsg(30)).ToString)
        TimeSet.hour3 = CInt("&H" + Chr(iRetMsg(31)).ToString + Chr(iRetMsg(32)).ToString)
        TimeSet.min3 = CInt("&H" + Chr(iRetMsg(33)).ToString + Chr(iRetMsg(34)).ToString)
        TimeSet.hour4 = CInt("&H" + Chr(iRetMsg(35)).ToString + Chr(iRetMsg(36)).ToString)
        TimeSet.min4 = CInt("&H" + Chr(iRetMsg(37)).ToString + Chr(iRetMsg(38)).ToString)
        TimeSet.hour5 = CInt("&H" + Chr(iRetMsg(39)).ToString + Chr(iRetMsg(40)).ToString)
        TimeSet.min5 = CInt("&H" + Chr(iRetMsg(41)).ToString + Chr(iRetMsg(42)).ToString)
        TimeSet.hour6 = CInt("&H" + Chr(iRetMsg(43)).ToString + Chr(iRetMsg(44)).ToString)
        TimeSet.min6 = CInt("&H" + Chr(iRetMsg(45)).ToString + Chr(iRetMsg(46)).ToString)

        GetAlarmInfo = True
    End Function

    ''' <summary>
    ''' Writes the six hour/minute values of TimeSet into MsgSetAlarm2, then sends MsgSetAlarm1
    ''' followed by the data frame. Each frame must be accepted.
    ''' </summary>
    Friend Function SetAlarmInfo(ByVal TimeSet As clsABPM.tTimeSet, Optional ByRef sErr As String = "") As Boolean
        Dim iRet As Integer
        Dim lBytesWritten, lBytesReturned As Integer
        Dim bRetry As Boolean
        Dim iRetMsg() As Byte

        SetAlarmInfo = False

        If bOpenPort = False Then
            Exit Function
        End If

        ' TransAsciiToByte fills two consecutive frame bytes for each value, from position 17 to
        ' 40. This is the same layout that GetAlarmInfo reads, shifted by 6 to allow for the
        ' acknowledgement that comes before the reply frame.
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

        ' As in SetMachTime, AddBcc runs only after the alarm bytes have been written.
        AddBcc(MsgSetAlarm1)
        AddBcc(MsgSetAlarm2)

        FT_Purge(_FT_Handle, 3)

        Do
            iRet = FT_Write_Bytes(_FT_Handle, MsgSetAlarm1(0), UBound(MsgSetAlarm1) + 1, lBytesWritten)
            If iRet <> 0 Then
                sErr = "Err SetAlarmInfo:FT_Write_Bytes:" + Format(iRet)
                WriteLogFile(sErr)
                Exit Function
            End If
            Sleep(SLEEP_INTVAL)

            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, lBytesReturned, bRetry, iRetMsg, 6, False) = False Then
                Exit Function
            End If
            Sleep(SLEEP_INTVAL)
        Loop While bRetry = True

        If iRetMsg(0) = &H1S And iRetMsg(5) = &H15S Then
            sErr = "Err SetAlarmInfo:Command Refused(RCV NAK)"
            WriteLogFile(sErr)
            Exit Function
        End If

        lBytesReturned = 0
        Do
            iRet = FT_Write_Bytes(_FT_Handle, MsgSetAlarm2(0), UBound(MsgSetAlarm2) + 1, lBytesWritten)
            If iRet <> 0 Then
                sErr = "Err SetAlarmInfo:FT_Write_Bytes:" + Format(iRet)
                WriteLogFile(sErr)
                Exit Function
            End If
            Sleep(SLEEP_INTVAL)

            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, lBytesReturned, bRetry, iRetMsg, 6, False) = False Then
                Exit Function
            End If
            Sleep(SLEEP_INTVAL)
        Loop While bRetry = True

        If iRetMsg(0) = &H1S And iRetMsg(5) = &H15S Then
            sErr = "Err SetAlarmInfo:Command Refused(RCV NAK)"
            WriteLogFile(sErr)
            Exit Function
        End If

        SetAlarmInfo = True
    End Function

    ''' <summary>
    ''' Downloads stored readings. The header gives a payload length k, and the payload is cut into
    ''' 22-byte records, each decoded into one tMeasData. Unlike the other read commands, no ChkBcc
    ''' check runs before MsgAck is written.
    ''' </summary>
    Friend Function GetMeasData(ByRef MeasData() As clsABPM.tMeasData, Optional ByVal bErase As Boolean = False, Optional ByRef sErr As String = "") As Boolean
        Dim iRet As Integer
        Dim lBytesWritten, lBytesReturned As Integer
        Dim bRetry As Boolean
        Dim iRetMsg() As Byte
        Dim i, j, k As Integer

        GetMeasData = False

        If bOpenPort = False Then
            Exit Function
        End If

        FT_Purge(_FT_Handle, 3)

        ' bErase sets byte 5 of the command to one of two values before AddBcc runs. Because the
        ' array is a field, the choice made here stays in it until the next call.
        If bErase = False Then
            MsgGetMeasData(5) = &H30S
        ElseIf bErase = True Then
            MsgGetMeasData(5) = &H36S
        End If
        AddBcc(MsgGetMeasData)
        Do
            iRet = FT_Write_Bytes(_FT_Handle, MsgGetMeasData(0), UBound(MsgGetMeasData) + 1, lBytesWritten)
            If iRet <> 0 Then
                sErr = "Err GetMeasData:FT_Write_Bytes:" + Format(iRet)
                WriteLogFile(sErr)
                Exit Function
            End If
            Sleep(SLEEP_INTVAL)

            ' This is the only call that uses MAX_TMOUT2 and passes True as the fifth argument.
            ' The expected length is 6, yet the code below reads far beyond that, so the full
            ' reply length depends on what WaitAndRcvtLoop returns.
            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT2, MAX_RETRY, SLEEP_INTVAL, True, lBytesReturned, bRetry, iRetMsg, 6, False) = False Then
                Exit Function
            End If
            Sleep(SLEEP_INTVAL)
        Loop While bRetry = True

        If iRetMsg(0) = &H1S And iRetMsg(5) = &H15S Then
            sErr = "Err GetMeasData:Command Refused(RCV NAK)"
            WriteLogFile(sErr)
            Exit Function
        End If

        ' Four hex digits at index 10 to 13 give the payload length. For example, "0042" is &H42 =
        ' 66.
        k = CInt("&H" + Chr(iRetMsg(10)).ToString + Chr(iRetMsg(11)).ToString + Chr(iRetMsg(12)).ToString + Chr(iRetMsg(13)).ToString)
        ' The reply must hold at least 16 + k bytes. With k = 66 that means 82 bytes, enough for
        ' the last record, which ends at 22 * 2 + 34 = 78.
        If UBound(iRetMsg) + 1 < 16 + k Then
            sErr = "Err GetMeasData:Lenght of Recieved Message is incomplete"
            WriteLogFile(sErr)
            Exit Function
        End If
        ' The framing is checked only after the length check, and both must pass before MsgAck is
        ' written.
        If iRetMsg(6) <> &H2S Or iRetMsg(7) <> &H44S Then
            sErr = "Err GetMeasData:Message is not right"
            WriteLogFile(sErr)
            Exit Function
        End If

        'Send ACK
        iRet = FT_Write_Bytes(_FT_Handle, MsgAck(0), UBound(MsgAck) + 1, lBytesWritten)
        If iRet <> 0 Then
            sErr = "Err GetMeasData:FT_Write_Bytes:" + Format(iRet)
            WriteLogFile(sErr)
            Exit Function
        End If

        'No. of Measured Data
        j = k / 22

        ' j comes from k / 22, a floating division whose result is rounded when stored in the
        ' Integer j. For k = 66, j = 3. For k = 0, j = 0, and ReDim to -1 leaves an empty array
        ' while the call still returns True.
        ReDim MeasData(j - 1)
        For i = 0 To j - 1
            ' Record i starts at 22 * i + 15. Its ten fields are two hex digits each, in the order
            ' shown, so they use 20 of the record's 22 bytes. The year field gets 1900 added, as
            ' in GetMachTime.
            MeasData(i).SysDia = CInt("&H" + Chr(iRetMsg(22 * i + 15)).ToString + Chr(iRetMsg(22 * i + 16)).ToString)
            MeasData(i).dia = CInt("&H" + Chr(iRetMsg(22 * i + 17)).ToString + Chr(iRetMsg(22 * i + 18)).ToString)
            MeasData(i).pul = CInt("&H" + Chr(iRetMsg(22 * i + 19)).ToString + Chr(iRetMsg(22 * i + 20)).ToString)
            MeasData(i).errcode = CInt("&H" + Chr(iRetMsg(22 * i + 21)).ToString + Chr(iRetMsg(22 * i + 22)).ToString)
            MeasData(i).eventcode = CInt("&H" + Chr(iRetMsg(22 * i + 23)).ToString + Chr(iRetMsg(22 * i + 24)).ToString)
            MeasData(i).yy = CInt("&H" + Chr(iRetMsg(22 * i + 25)).ToString + Chr(iRetMsg(22 * i + 26)).ToString) + 1900
            MeasData(i).mm = CInt("&H" + Chr(iRetMsg(22 * i + 27)).ToString + Chr(iRetMsg(22 * i + 28)).ToString)
            MeasData(i).dd = CInt("&H" + Chr(iRetMsg(22 * i + 29)).ToString + Chr(iRetMsg(22 * i + 30)).ToString)
            MeasData(i).hh = CInt("&H" + Chr(iRetMsg(22 * i + 31)).ToString + Chr(iRetMsg(22 * i + 32)).ToString)
            MeasData(i).nn = CInt("&H" + Chr(iRetMsg(22 * i + 33)).ToString + Chr(iRetMsg(22 * i + 34)).ToString)
        Next

        GetMeasData = True
    End Function

    ''' <summary>
    ''' Sends the erase command. Any 6-byte reply other than one that matches MsgNAK's first and
    ''' last bytes counts as success.
    ''' </summary>
    Friend Function EraseData(Optional ByRef sErr As String = "") As Boolean
        Dim iRet As Integer
        Dim lBytesWritten, lBytesReturned As Integer
        Dim bRetry As Boolean
        Dim iRetMsg() As Byte

        EraseData = False

        If bOpenPort = False Then
            Exit Function
        End If

        FT_Purge(_FT_Handle, 3)

        AddBcc(MsgEraseData)
        Do
            iRet = FT_Write_Bytes(_FT_Handle, MsgEraseData(0), UBound(MsgEraseData) + 1, lBytesWritten)
            If iRet <> 0 Then
                sErr = "Err EraseData:FT_Write_Bytes:" + Format(iRet)
                WriteLogFile(sErr)
                Exit Function
            End If
            Sleep(SLEEP_INTVAL)

            If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, lBytesReturned, bRetry, iRetMsg, 6, False) = False Then
                Exit Function
            End If
            Sleep(SLEEP_INTVAL)
        Loop While bRetry = True

        ' Only the MsgNAK pattern is treated as failure. Any other reply, including one whose
        ' sixth byte is neither value, returns True.
        If iRetMsg(0) = &H1S And iRetMsg(5) = &H15S Then
            sErr = "Err EraseData:Command Refused(RCV NAK)"
            WriteLogFile(sErr)
            Exit Function
        End If

        EraseData = True
    End Function

End Class
