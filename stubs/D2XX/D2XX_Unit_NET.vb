' Stand-in for the FTDI D2XX USB driver module (D2XX_Unit_NET) and the blood-pressure monitor behind it.
' Only the members CommABPM calls are here. No USB is used: one monitor is emulated, and its memory is a text
' file named by the environment variable ABPM_MONITOR. No variable or no file means nothing is plugged in.
' The emulated monitor answers the host's frames from that file and writes back what the host sets.
'
' Memory file format: one "key=value" per line, keys in any case, blanks around "=" allowed. Lines starting with
' "#" or "'" and unknown keys are kept as they are. Every key is optional.
'
'   model=UA-767PC       TM-2431, UA-767PC or UB-511USB. Any other name is a USB device of another maker.
'                        TM-2431 answers every command. UA-767PC and UB-511USB answer only after the open
'                        command (05) and stop after the close command (04), like the real monitors.
'   clock=-120           Seconds the monitor clock is ahead of the PC clock (negative: behind). Set-clock
'                        rewrites it. The clock sent to the host is PC time + clock, to the minute.
'   alarm=00000003 0700 0930 FFFF FFFF FFFF FFFF 07
'                        The 34 characters of the alarm schedule as the monitor stores them; spaces are only
'                        for reading. Characters 1-8: TM-2431 uses '0', display '0'/'1', recorder ID (2 hex
'                        digits), '0', mode '1'-'3', and "00" or "1E"; UA-767PC and UB-511USB keep "00000000".
'                        Then six slots of four hex digits: hour, minute (TM-2431: start hour and interval),
'                        FFFF for an unused slot. Then 2 characters. Set-schedule rewrites the whole line.
'                        Default: 00000000 FFFF FFFF FFFF FFFF FFFF FFFF 00.
'   id=ABC0000001        The 10-character recorder ID (UB-511USB commands wp/wq). Default 0000000000.
'   info50=0100          The 4 characters the TM-2431 returns for command 50 (version), 19 (highest
'   info19=0120          pressure) and 1A (first pressure). Default 0000.
'   reading=2024-03-05 14:07 128 82 71 0 0
'                        One stored reading per line, oldest first: date and time (yyyy-MM-dd HH:mm),
'                        systolic, diastolic, pulse, error code, event code (decimal, 0-255). The erase
'                        commands (12, 16) remove every reading line.
'   fault=10 nak 1       Makes the monitor misbehave on the next command frame whose code is 10 (two
'                        characters as sent, or * for any command): nak = reply NAK instead; bcc = reply as
'                        usual, but the data frame's checksum is wrong; silent = no reply at all. The count
'                        (default 1) goes down by one each time the fault is used; the line is removed at 0.
'
' The wire protocol: the host sends command frames 02 'C' 'P' 'C' c1 c2 BCC, data frames
' 02 'D' 'P' 'C' L(4 hex digits) '0' data(L) BCC and control messages 01 'P' 'C' m1 m2 code (its ACKs, which the
' monitor takes in silently). BCC is the low byte of the sum of every byte between the STX and the BCC. The
' monitor replies with 01 m1 m2 'P' 'C' 06 (ACK) or 15 (NAK), where m1 m2 is "30" (TM-2431), "70" (UA-767PC) or
' "50" (UB-511USB), and for a query the ACK is followed at once by a data frame 02 'D' m1 m2 L '0' data BCC.
' Numbers in data frames are two ASCII hex digits each; years count from 1900.

Public Module D2XX_Unit_NET

    Public Enum FT_Status
        FT_OK = 0
        FT_INVALID_HANDLE = 1
        FT_DEVICE_NOT_FOUND = 2
        FT_DEVICE_NOT_OPENED = 3
        FT_IO_ERROR = 4
        FT_INSUFFICIENT_RESOURCES = 5
        FT_INVALID_PARAMETER = 6
        FT_INVALID_BAUD_RATE = 7
        FT_DEVICE_NOT_OPENED_FOR_ERASE = 8
        FT_DEVICE_NOT_OPENED_FOR_WRITE = 9
        FT_FAILED_TO_WRITE_DEVICE = 10
        FT_EEPROM_READ_FAILED = 11
        FT_EEPROM_WRITE_FAILED = 12
        FT_EEPROM_ERASE_FAILED = 13
        FT_EEPROM_NOT_PRESENT = 14
        FT_EEPROM_NOT_PROGRAMMED = 15
        FT_INVALID_ARGS = 16
        FT_NOT_SUPPORTED = 17
        FT_OTHER_ERROR = 18
    End Enum

    Public Const FT_PURGE_RX As Integer = 1
    Public Const FT_PURGE_TX As Integer = 2

    ' The monitors' USB vendor and product ID, and the one given for any other device.
    Private Const ID_MONITOR As Integer = &HDBC0003
    Private Const ID_OTHER As Integer = &H4036001

    Private nLastHandle As Integer = &H1000
    Private nHandle As Integer
    ' Bytes from the host not yet making a whole frame, and the monitor's replies not yet read.
    Private lstTx As New List(Of Byte)
    Private lstRx As New List(Of Byte)
    ' UA-767PC / UB-511USB link state, and the command whose data frame is awaited (31, 30 or wq).
    Private bLinkOpen As Boolean
    Private sPending As String = ""

    Private Function MemoryFile() As String
        Dim sPath As String = Environment.GetEnvironmentVariable("ABPM_MONITOR")
        If String.IsNullOrEmpty(sPath) OrElse Not IO.File.Exists(sPath) Then Return ""
        Return sPath
    End Function

    Private Function IsOpen(ByVal lngHandle As Integer) As Boolean
        Return lngHandle <> 0 AndAlso lngHandle = nHandle
    End Function

    Public Sub Sleep(ByVal dwMilliseconds As Integer)
        Threading.Thread.Sleep(dwMilliseconds)
    End Sub

    Public Function FT_GetNumberOfDevices(ByRef lngNumberOfDevices As Integer, ByVal pcBuffer As String, ByVal lngFlags As Integer) As Integer
        lngNumberOfDevices = If(MemoryFile() = "", 0, 1)
        Return FT_Status.FT_OK
    End Function

    Public Function FT_OpenByIndex(ByVal intDeviceNumber As Integer, ByRef lngHandle As Integer) As Integer
        If intDeviceNumber <> 0 OrElse MemoryFile() = "" Then Return FT_Status.FT_DEVICE_NOT_FOUND
        nLastHandle += 1
        nHandle = nLastHandle
        lngHandle = nHandle
        ResetMonitor()
        Return FT_Status.FT_OK
    End Function

    Public Function FT_GetDeviceInfo(ByVal lngHandle As Integer, ByRef lngFT_Type As Integer, ByRef lngID As Integer, ByRef SerialNumber As String, ByRef Description As String, ByVal Dummy As Integer) As Integer
        If Not IsOpen(lngHandle) Then Return FT_Status.FT_INVALID_HANDLE
        Dim oMem As New clsMemory
        If Not oMem.Load() Then Return FT_Status.FT_DEVICE_NOT_FOUND
        lngFT_Type = 5
        lngID = If(oMem.ModelCode = "", ID_OTHER, ID_MONITOR)
        SerialNumber = "ABPM0001"
        Description = oMem.GetValue("model")
        Return FT_Status.FT_OK
    End Function

    Public Function FT_Close(ByVal lngHandle As Integer) As Integer
        If Not IsOpen(lngHandle) Then Return FT_Status.FT_INVALID_HANDLE
        nHandle = 0
        ResetMonitor()
        Return FT_Status.FT_OK
    End Function

    Public Function FT_ResetDevice(ByVal lngHandle As Integer) As Integer
        If Not IsOpen(lngHandle) Then Return FT_Status.FT_INVALID_HANDLE
        ResetMonitor()
        Return FT_Status.FT_OK
    End Function

    Private Sub ResetMonitor()
        lstTx.Clear()
        lstRx.Clear()
        bLinkOpen = False
        sPending = ""
    End Sub

    Public Function FT_Purge(ByVal lngHandle As Integer, ByVal lngMask As Integer) As Integer
        If Not IsOpen(lngHandle) Then Return FT_Status.FT_INVALID_HANDLE
        If (lngMask And FT_PURGE_RX) <> 0 Then lstRx.Clear()
        If (lngMask And FT_PURGE_TX) <> 0 Then lstTx.Clear()
        Return FT_Status.FT_OK
    End Function

    Public Function FT_SetBaudRate(ByVal lngHandle As Integer, ByVal lngBaudRate As Integer) As Integer
        Return If(IsOpen(lngHandle), FT_Status.FT_OK, FT_Status.FT_INVALID_HANDLE)
    End Function

    Public Function FT_SetDataCharacteristics(ByVal lngHandle As Integer, ByVal byWordLength As Byte, ByVal byStopBits As Byte, ByVal byParity As Byte) As Integer
        Return If(IsOpen(lngHandle), FT_Status.FT_OK, FT_Status.FT_INVALID_HANDLE)
    End Function

    Public Function FT_SetFlowControl(ByVal lngHandle As Integer, ByVal intFlowControl As Integer, ByVal byXonChar As Byte, ByVal byXoffChar As Byte) As Integer
        Return If(IsOpen(lngHandle), FT_Status.FT_OK, FT_Status.FT_INVALID_HANDLE)
    End Function

    Public Function FT_SetLatencyTimer(ByVal lngHandle As Integer, ByVal byLatency As Byte) As Integer
        Return If(IsOpen(lngHandle), FT_Status.FT_OK, FT_Status.FT_INVALID_HANDLE)
    End Function

    Public Function FT_GetQueueStatus(ByVal lngHandle As Integer, ByRef lngRxBytes As Integer) As Integer
        If Not IsOpen(lngHandle) Then
            lngRxBytes = 0
            Return FT_Status.FT_INVALID_HANDLE
        End If
        lngRxBytes = lstRx.Count
        Return FT_Status.FT_OK
    End Function

    ' lpszBuffer is the first element of the caller's array; the others follow it in memory.
    Public Function FT_Read_Bytes(ByVal lngHandle As Integer, ByRef lpszBuffer As Byte, ByVal lngBufferSize As Integer, ByRef lngBytesReturned As Integer) As Integer
        Dim i As Integer
        If Not IsOpen(lngHandle) Then Return FT_Status.FT_INVALID_HANDLE
        lngBytesReturned = Math.Min(lngBufferSize, lstRx.Count)
        For i = 0 To lngBytesReturned - 1
            Runtime.CompilerServices.Unsafe.Add(lpszBuffer, i) = lstRx(i)
        Next
        lstRx.RemoveRange(0, lngBytesReturned)
        Return FT_Status.FT_OK
    End Function

    Public Function FT_Write_Bytes(ByVal lngHandle As Integer, ByRef lpszBuffer As Byte, ByVal lngBufferSize As Integer, ByRef lngBytesWritten As Integer) As Integer
        Dim i As Integer
        If Not IsOpen(lngHandle) Then Return FT_Status.FT_INVALID_HANDLE
        If MemoryFile() = "" Then Return FT_Status.FT_IO_ERROR
        For i = 0 To lngBufferSize - 1
            lstTx.Add(Runtime.CompilerServices.Unsafe.Add(lpszBuffer, i))
        Next
        lngBytesWritten = lngBufferSize
        TakeFrames()
        Return FT_Status.FT_OK
    End Function

    ' Splits what the host sent into whole frames and answers each one.
    Private Sub TakeFrames()
        Dim nLen As Integer
        Do While lstTx.Count > 0
            If lstTx(0) = &H1 Then
                nLen = 6
            ElseIf lstTx(0) = &H2 AndAlso lstTx.Count >= 2 AndAlso lstTx(1) = AscW("C"c) Then
                nLen = 7
            ElseIf lstTx(0) = &H2 AndAlso lstTx.Count >= 2 AndAlso lstTx(1) = AscW("D"c) Then
                If lstTx.Count < 8 Then Exit Do
                nLen = 10 + HexValue(lstTx.GetRange(4, 4).ToArray())
            ElseIf lstTx(0) = &H2 AndAlso lstTx.Count < 2 Then
                Exit Do
            Else
                lstTx.RemoveAt(0)
                Continue Do
            End If
            If lstTx.Count < nLen Then Exit Do
            Dim byFrame() As Byte = lstTx.GetRange(0, nLen).ToArray()
            lstTx.RemoveRange(0, nLen)
            If byFrame(0) = &H2 Then Answer(byFrame)
        Loop
    End Sub

    Private Function HexValue(ByVal byChars() As Byte) As Integer
        Dim sHex As String = Text.Encoding.ASCII.GetString(byChars)
        Dim nValue As Integer
        If Not Integer.TryParse(sHex, Globalization.NumberStyles.HexNumber, Nothing, nValue) Then Return 0
        Return nValue
    End Function

    Private Function Bcc(ByVal byFrame() As Byte) As Byte
        Dim i, nSum As Integer
        For i = 1 To byFrame.Length - 2
            nSum += byFrame(i)
        Next
        Return CByte(nSum Mod 256)
    End Function

    ' Answers one command or data frame from the host, and saves the memory file when it changed.
    Private Sub Answer(ByVal byFrame() As Byte)
        Dim oMem As New clsMemory
        Dim sCmd As String
        Dim sFault As String = ""
        Dim byReply() As Byte = Nothing
        Dim bAck As Boolean = True

        If Not oMem.Load() OrElse oMem.ModelCode = "" Then Exit Sub
        If byFrame(1) = AscW("C"c) Then
            sCmd = Text.Encoding.ASCII.GetString(byFrame, 4, 2).ToUpperInvariant()
            ' A closed UA-767PC or UB-511USB hears nothing but the open command.
            If oMem.ModelCode <> "30" AndAlso Not bLinkOpen AndAlso sCmd <> "05" Then Exit Sub
            sFault = oMem.TakeFault(sCmd)
            If sFault = "silent" Then
                oMem.Save()
                Exit Sub
            End If
        Else
            sCmd = "D"
            If oMem.ModelCode <> "30" AndAlso Not bLinkOpen Then Exit Sub
        End If

        If Bcc(byFrame) <> byFrame(byFrame.Length - 1) OrElse sFault = "nak" Then
            bAck = False
        ElseIf sCmd = "D" Then
            bAck = TakeData(oMem, byFrame)
        Else
            sPending = ""
            Select Case sCmd
                Case "05"
                    bLinkOpen = True
                Case "04"
                    bLinkOpen = False
                Case "13"
                    Dim dtNow As Date = Now.AddSeconds(oMem.ClockOffset)
                    byReply = DataFrame(oMem.ModelCode, Hex2(dtNow.Year - 1900) & Hex2(dtNow.Month) & Hex2(dtNow.Day) & Hex2(dtNow.Hour) & Hex2(dtNow.Minute))
                Case "11"
                    byReply = DataFrame(oMem.ModelCode, oMem.Alarm)
                Case "10", "16"
                    byReply = DataFrame(oMem.ModelCode, oMem.Records())
                    If sCmd = "16" Then oMem.RemoveAll("reading")
                Case "12"
                    oMem.RemoveAll("reading")
                Case "WP"
                    byReply = DataFrame(oMem.ModelCode, StrReverse(oMem.IDNumber))
                Case "50", "19", "1A"
                    byReply = DataFrame(oMem.ModelCode, Left((oMem.GetValue("info" & sCmd) & "0000").Replace(" ", ""), 4))
                Case "31", "30", "WQ"
                    sPending = sCmd
                Case "40", "45"
                Case Else
                    bAck = False
            End Select
        End If
        oMem.Save()

        lstRx.AddRange(New Byte() {&H1, AscW(oMem.ModelCode(0)), AscW(oMem.ModelCode(1)), &H50, &H43, If(bAck, &H6, &H15)})
        If bAck AndAlso byReply IsNot Nothing Then
            If sFault = "bcc" Then byReply(byReply.Length - 1) = CByte((byReply(byReply.Length - 1) + 1) Mod 256)
            lstRx.AddRange(byReply)
        End If
    End Sub

    ' Stores the data frame that follows a set command; False when no set command awaits it.
    Private Function TakeData(ByVal oMem As clsMemory, ByVal byFrame() As Byte) As Boolean
        Dim sData As String = ""
        Dim i As Integer
        Dim sCmd As String = sPending
        sPending = ""
        For i = 9 To byFrame.Length - 2
            Select Case byFrame(i)
                Case 0 To 15
                    ' The UB-511USB sends bytes 41-42 of a schedule as 0x00, not as characters.
                    sData &= Hex(byFrame(i))
                Case &H21 To &H7E
                    sData &= ChrW(byFrame(i))
                Case Else
                    sData &= "0"
            End Select
        Next
        Select Case sCmd
            Case "31"
                ' The clock digits are ASCII hex characters; a plain value 0-15 is refused.
                If sData.Length < 10 OrElse Array.FindIndex(byFrame, 9, 10, Function(b) b <= 15) >= 0 Then Return False
                Dim dtSet As New Date(1900 + HexValue(Text.Encoding.ASCII.GetBytes(sData.Substring(0, 2))), _
                                      HexValue(Text.Encoding.ASCII.GetBytes(sData.Substring(2, 2))), _
                                      HexValue(Text.Encoding.ASCII.GetBytes(sData.Substring(4, 2))), _
                                      HexValue(Text.Encoding.ASCII.GetBytes(sData.Substring(6, 2))), _
                                      HexValue(Text.Encoding.ASCII.GetBytes(sData.Substring(8, 2))), 0)
                oMem.SetValue("clock", CLng((dtSet - Now).TotalSeconds).ToString())
            Case "30"
                If sData.Length < 34 Then Return False
                oMem.SetValue("alarm", sData.Substring(0, 8) & " " & sData.Substring(8, 4) & " " & sData.Substring(12, 4) & " " & _
                              sData.Substring(16, 4) & " " & sData.Substring(20, 4) & " " & sData.Substring(24, 4) & " " & _
                              sData.Substring(28, 4) & " " & sData.Substring(32, 2))
            Case "WQ"
                If sData.Length < 10 Then Return False
                oMem.SetValue("id", StrReverse(sData.Substring(0, 10)))
            Case Else
                Return False
        End Select
        Return True
    End Function

    Private Function Hex2(ByVal nValue As Integer) As String
        Return Right("00" & Hex(nValue And &HFF), 2)
    End Function

    ' 02 'D' m1 m2 L '0' data BCC, with L the data length as four hex digits.
    Private Function DataFrame(ByVal sModelCode As String, ByVal sData As String) As Byte()
        Dim byFrame() As Byte = Text.Encoding.ASCII.GetBytes(ChrW(2) & "D" & sModelCode & Right("0000" & Hex(sData.Length), 4) & "0" & sData & ChrW(0))
        byFrame(byFrame.Length - 1) = Bcc(byFrame)
        Return byFrame
    End Function

    ''' <summary>
    ''' The monitor's memory file, read whole and written back whole, lines kept in their order.
    ''' </summary>
    Private Class clsMemory
        Private sPath As String
        Private lstLines As New List(Of String)
        Private bChanged As Boolean

        Public Function Load() As Boolean
            sPath = MemoryFile()
            If sPath = "" Then Return False
            lstLines.AddRange(IO.File.ReadAllLines(sPath))
            Return True
        End Function

        Public Sub Save()
            If bChanged Then IO.File.WriteAllLines(sPath, lstLines.ToArray())
            bChanged = False
        End Sub

        Private Function KeyOf(ByVal sLine As String) As String
            Dim n As Integer = sLine.IndexOf("="c)
            If n < 0 Then Return ""
            Return sLine.Substring(0, n).Trim().ToLowerInvariant()
        End Function

        Private Function ValueOf(ByVal sLine As String) As String
            Return sLine.Substring(sLine.IndexOf("="c) + 1).Trim()
        End Function

        Public Function GetValue(ByVal sKey As String) As String
            For Each sLine As String In lstLines
                If KeyOf(sLine) = sKey.ToLowerInvariant() Then Return ValueOf(sLine)
            Next
            Return ""
        End Function

        Public Sub SetValue(ByVal sKey As String, ByVal sValue As String)
            Dim i As Integer
            bChanged = True
            For i = 0 To lstLines.Count - 1
                If KeyOf(lstLines(i)) = sKey Then
                    lstLines(i) = sKey & "=" & sValue
                    Exit Sub
                End If
            Next
            lstLines.Add(sKey & "=" & sValue)
        End Sub

        Public Sub RemoveAll(ByVal sKey As String)
            If lstLines.RemoveAll(Function(s) KeyOf(s) = sKey) > 0 Then bChanged = True
        End Sub

        ' "30", "70" or "50" for the three monitors, "" for any other device.
        Public Function ModelCode() As String
            Select Case GetValue("model").ToUpperInvariant()
                Case "TM-2431"
                    Return "30"
                Case "UA-767PC"
                    Return "70"
                Case "UB-511USB"
                    Return "50"
            End Select
            Return ""
        End Function

        Public Function ClockOffset() As Long
            Dim nSec As Long
            Long.TryParse(GetValue("clock"), nSec)
            Return nSec
        End Function

        Public Function Alarm() As String
            Dim sAlarm As String = GetValue("alarm").Replace(" ", "")
            If sAlarm.Length <> 34 Then sAlarm = "00000000FFFFFFFFFFFFFFFFFFFFFFFF00"
            Return sAlarm
        End Function

        Public Function IDNumber() As String
            Return Left(GetValue("id") & "0000000000", 10)
        End Function

        ' Each reading as 22 characters: SYS-DIA, DIA, pulse, error, event, year-1900, month, day, hour,
        ' minute, and "00".
        Public Function Records() As String
            Dim sRecords As String = ""
            For Each sLine As String In lstLines
                If KeyOf(sLine) <> "reading" Then Continue For
                Dim sPart() As String = ValueOf(sLine).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                Dim dtMeas As Date = Date.ParseExact(sPart(0) & " " & sPart(1), "yyyy-MM-dd HH:mm", Globalization.CultureInfo.InvariantCulture)
                sRecords &= Hex2(CInt(sPart(2)) - CInt(sPart(3))) & Hex2(CInt(sPart(3))) & Hex2(CInt(sPart(4))) & _
                            Hex2(CInt(sPart(5))) & Hex2(CInt(sPart(6))) & Hex2(dtMeas.Year - 1900) & Hex2(dtMeas.Month) & _
                            Hex2(dtMeas.Day) & Hex2(dtMeas.Hour) & Hex2(dtMeas.Minute) & "00"
            Next
            Return sRecords
        End Function

        ' Uses up the first fault line for this command and returns its kind (nak, bcc, silent), or "".
        Public Function TakeFault(ByVal sCmd As String) As String
            Dim i, nCount As Integer
            For i = 0 To lstLines.Count - 1
                If KeyOf(lstLines(i)) <> "fault" Then Continue For
                Dim sPart() As String = ValueOf(lstLines(i)).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                If sPart.Length < 2 OrElse (sPart(0) <> "*" AndAlso sPart(0).ToUpperInvariant() <> sCmd) Then Continue For
                If sPart.Length < 3 OrElse Not Integer.TryParse(sPart(2), nCount) Then nCount = 1
                If nCount > 1 Then
                    lstLines(i) = "fault=" & sPart(0) & " " & sPart(1) & " " & (nCount - 1).ToString()
                Else
                    lstLines.RemoveAt(i)
                End If
                bChanged = True
                Return sPart(1).ToLowerInvariant()
            Next
            Return ""
        End Function
    End Class

End Module
