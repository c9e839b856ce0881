''' <summary>
''' Polls the D2XX USB driver on a Windows Forms timer, opens the attached adapter, configures its
''' serial line and works out from the device's replies which of three models ("TM-2431", "UA-767PC"
''' or "UB-511USB") it is, then hands the open handle to a matching per-model object. Each tick
''' calls CheckConnectUSB, which runs InitDevice/InitRS232 and then JudgesABPM, and JudgesABPM reads
''' the device clock through GetMachTimeForAutoJudge; results reach the caller through the
''' JudgesMach, ConnectedUSB, InitStatus, UnConnectedUSB and RetryOver events. Polling starts only
''' after StartWaitLoop sets bLoop and enables the timer. Once sConnected names a model, each public
''' device method forwards to that model's object and returns False when the object is Nothing. The
''' fields _FT_Handle, bConnected and sConnected are shared by the polling path, the forwarding
''' methods and the CloseStatus handlers, which close the handle and reset it to 0.
''' </summary>
Public Class clsABPM
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Drives the polling loop; it is created disabled in InitializeComponent, so nothing is polled
    ''' until StartWaitLoop enables it.
    ''' </summary>
    Friend WithEvents tmrWait As System.Windows.Forms.Timer

    ''' <summary>
    ''' Raised once per successful identification with the model name, the alarm time settings and
    ''' the device clock read during probing; the Else branch of the model Select raises it with
    ''' "Other device".
    ''' </summary>
    Public Event JudgesMach(ByVal bRet As Boolean, ByVal sConnected As String, ByVal TimeSet As tTimeSet, ByVal dtMach As Date, ByVal sErr As String)
    Public Event ConnectedUSB(ByVal bRet As Boolean, ByVal sConn As String)
    Public Event InitStatus(ByVal bRet As Boolean, ByVal sErr As String)
    Public Event RetryOver()
    Public Event UnConnectedUSB(ByVal sConn As String)
    Public Event CloseStatus(ByVal bRet As Boolean, ByVal sErr As String)
    Public Event OpenStatus(ByVal bRet As Boolean, ByVal sErr As String, ByVal sKind As String)

    ''' <summary>
    ''' Only the object matching sConnected is ever created, and it receives the same _FT_Handle
    ''' through SetHandle, so all three share one driver handle with this class.
    ''' </summary>
    Public WithEvents mTM2431 As clsTM2431
    Public WithEvents mUA767 As clsUA767
    Public WithEvents m511USB As clsUB511

    ''' <summary>
    ''' bConnected and sConnected are set together once a model is identified and cleared together
    ''' when the device count drops to zero or StopWaitLoop(True) runs; sConnected selects the
    ''' branch in every forwarding method.
    ''' </summary>
    Dim bConnected As Boolean
    Dim sConnected As String
    ''' <summary>
    ''' D2XX handle of the open adapter; 0 means nothing is open, and every close in this file is
    ''' followed by resetting it to 0 so a later close is skipped.
    ''' </summary>
    Dim _FT_Handle As Integer
    ''' <summary>
    ''' Gate checked at the start of each tick; StartWaitLoop sets it, while StopWaitLoop and the
    ''' retry limit clear it.
    ''' </summary>
    Dim bLoop As Boolean
    ''' <summary>
    ''' Request frames are passed to AddBcc before each write, while the Ack frames below are
    ''' written unchanged.
    ''' </summary>
    Dim MsgGetVersion() As Byte = {2, 67, 80, 67, 53, 48, 0}

    ''' <summary>
    ''' Acknowledgements sent after a good reply: MsgAck2430 for "TM-2431", MsgAck767 for "UA-767PC"
    ''' and MsgAck511 for "UB-511USB".
    ''' </summary>
    Dim MsgAck2430() As Byte = {1, 80, 67, 51, 48, 6}
    Dim MsgAck767() As Byte = {1, 80, 67, 55, 48, 6}
    Dim MsgAck511() As Byte = {1, 80, 67, 53, 48, 6}

    Dim MsgOpenPort() As Byte = {2, 67, 80, 67, 48, 53, 0}
    Dim MsgClosePort() As Byte = {2, 67, 80, 67, 48, 52, 0}

    Dim MsgGetAlarm() As Byte = {2, 67, 80, 67, 49, 49, 0}
    Dim MsgGetTime() As Byte = {2, 67, 80, 67, 49, 51, 0}

    ''' <summary>
    ''' Passed to every WaitAndRcvtLoop call here; SLEEP_INTVAL is also the pause given to
    ''' D2XX_Unit_NET.Sleep between writes and reads.
    ''' </summary>
    Const MAX_RETRY = 1
    Const MAX_TMOUT = 3000
    Const SLEEP_INTVAL = 125

    Private disposedValue As Boolean = False

    ''' <summary>
    ''' Record type filled by the per-model GetMeasData calls that GetMeasData forwards to.
    ''' </summary>
    Structure tMeasData
        Dim SysDia As Integer
        Dim dia As Integer
        Dim pul As Integer
        Dim errcode As Integer
        Dim eventcode As Integer
        Dim yy As Integer
        Dim mm As Integer
        Dim dd As Integer
        Dim hh As Integer
        Dim nn As Integer
        Dim idcode As Integer
        Dim ExDup As Boolean
    End Structure

    ''' <summary>
    ''' nMode plus six hour/minute pairs; JudgesABPM fills them from two-character hex fields of the
    ''' alarm reply, and for "UB-511USB" it stays zero-initialised.
    ''' </summary>
    Public Structure tTimeSet
        Dim nMode As Byte

        Dim hour1 As Byte
        Dim min1 As Byte
        Dim hour2 As Byte
        Dim min2 As Byte
        Dim hour3 As Byte
        Dim min3 As Byte
        Dim hour4 As Byte
        Dim min4 As Byte
        Dim hour5 As Byte
        Dim min5 As Byte
        Dim hour6 As Byte
        Dim min6 As Byte
    End Structure

    ''' <summary>
    ''' Adding itself to the container means disposing the container also disposes this component
    ''' and, through Dispose, its device objects and handle.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' sLang and sArea, passed here to GetLangInfo, are read later by GetMachTimeForAutoJudge
        ' to build the culture and choose the date layout.
        Call GetLangInfo(sLang, sArea)
    End Sub

    ''' <summary>
    ''' Disposes the per-model objects, which hold _FT_Handle through SetHandle, before closing that
    ''' handle, then zeroes it so no later path closes it again.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not mTM2431 Is Nothing Then
                mTM2431.Dispose()
                mTM2431 = Nothing
            End If
            If Not mUA767 Is Nothing Then
                mUA767.Dispose()
                mUA767 = Nothing
            End If
            If Not m511USB Is Nothing Then
                m511USB.Dispose()
                m511USB = Nothing
            End If
            If _FT_Handle <> 0 Then
                D2XX_Unit_NET.FT_Close(_FT_Handle)
                _FT_Handle = 0
            End If
            If Not (components Is Nothing) Then
                GC.SuppressFinalize(Me)
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        tmrWait = New System.Windows.Forms.Timer(components)
    End Sub

    ''' <summary>
    ''' Asks the current model to close its port, then stops polling. If that model raises
    ''' CloseStatus, the handlers below close _FT_Handle. StopWaitLoop(False) disposes the model
    ''' object but keeps bConnected and sConnected.
    ''' </summary>
    Public Sub DoCancel()
        Dim sErr As String

        Select Case sConnected
            Case "UB-511USB"
                If m511USB Is Nothing Then Exit Sub
                m511USB.ClosePort(sErr)
            Case "UA-767PC"
                If mUA767 Is Nothing Then Exit Sub
                mUA767.ClosePort(sErr)
            Case "TM-2431"
                If mTM2431 Is Nothing Then Exit Sub
                mTM2431.ClosePort(sErr)
        End Select
        StopWaitLoop(False)
    End Sub

    Private Sub tmrWait_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrWait.Tick
        ' Static, so the count persists across ticks; it is passed ByRef through CheckConnectUSB
        ' to JudgesABPM, which adds to it.
        Static nRetryCnt As Integer
        Dim bRet As Boolean

        ' Exceptions from probing are logged by the Catch; any retry count already added
        ' by JudgesABPM stays. Finally re-enables the timer on every path, including Exit Sub.
        Try
            ' Disabling first and re-enabling in Finally restarts the interval after each pass, so
            ' the next tick is counted from the end of this one's blocking device I/O.
            tmrWait.Enabled = False
            If Not bLoop Then Exit Sub
            ' The first tick runs after the timer's default 100 ms interval; from then on polling
            ' happens every 500 ms.
            tmrWait.Interval = 500
            bRet = CheckConnectUSB(_FT_Handle, nRetryCnt)
            If Not bRet Then
                ' Only JudgesABPM raises the count, by 1 per probe, and a successful
                ' CheckConnectUSB resets it. Four failed probes in a row give 4 > 3 and RetryOver
                ' fires; a probe that sets 999 fires it on that same tick. Failures before
                ' probing, such as no device or a failed init, do not count.
                If nRetryCnt > 3 Then
                    tmrWait.Enabled = False
                    bLoop = False
                    RaiseEvent RetryOver()
                    nRetryCnt = 0
                    Exit Sub
                End If
            Else
                nRetryCnt = 0
            End If
        Catch ex As Exception
            WriteLogFile("Err tmrWait_Tick:" & ex.Message)
        Finally
            tmrWait.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Returns True while a model is identified and at least one device is reported, and False
    ''' otherwise. When the count drops to zero it announces the loss and clears the connection.
    ''' When unconnected it opens the adapter, checks its ID string, configures it and probes it,
    ''' creating the model object on success. _FT_Handle here is the field passed ByRef from the
    ''' tick handler, so closes and resets affect the shared handle.
    ''' </summary>
    Private Function CheckConnectUSB(ByRef _FT_Handle As Integer, ByRef nRetryCnt As Integer) As Boolean
        Static nOpenCnt As Integer
        Dim nDevices As Integer
        Dim dtMach As Date
        Dim sType As String
        Dim i As Integer
        Dim nID As Integer
        Dim nType As Integer
        Dim ftStatus As Integer
        Dim sErr As String
        Dim sDescription As String
        Dim sSerial As String
        Dim TimeSet As tTimeSet
        Dim sVidPid As String
        Dim sBuf As String = vbNullChar

        ftStatus = D2XX_Unit_NET.FT_GetNumberOfDevices(nDevices, sBuf, &H80000000)
        ' A failed count closes and zeroes the handle, so the next successful tick starts from a
        ' fresh open.
        If ftStatus <> 0 Then
            WriteLogFile("Err CheckConnectUSB:FT_GetNumberOfDevices:" & Format(ftStatus))
            D2XX_Unit_NET.FT_Close(_FT_Handle)
            _FT_Handle = 0
            Return False
        End If

        If nDevices = 0 Then
            ' UnConnectedUSB is raised before sConnected is cleared so listeners receive the name
            ' of the model that went away.
            If bConnected Then
                RaiseEvent UnConnectedUSB(sConnected)
                Select Case sConnected
                    Case "TM-2431"
                        If Not mTM2431 Is Nothing Then
                            mTM2431.Dispose()
                            mTM2431 = Nothing
                        End If
                    Case "UA-767PC"
                        If Not mUA767 Is Nothing Then
                            mUA767.Dispose()
                            mUA767 = Nothing
                        End If
                    Case "UB-511USB"
                        If Not m511USB Is Nothing Then
                            m511USB.Dispose()
                            m511USB = Nothing
                        End If
                End Select
                bConnected = False
                sConnected = ""
            End If
            Return False
        End If

        ' Once a model is identified, later ticks only check that a device is still present; no
        ' further probing runs until the connection is cleared.
        If bConnected Then
            Return True
        End If

        ' Closes any handle left from an earlier failed attempt before FT_OpenByIndex overwrites
        ' it.
        If _FT_Handle <> 0 Then
            D2XX_Unit_NET.FT_Close(_FT_Handle)
            _FT_Handle = 0
        End If

        For i = 1 To nDevices
            ftStatus = D2XX_Unit_NET.FT_OpenByIndex(i - 1, _FT_Handle)
            nOpenCnt = nOpenCnt + 1
            If ftStatus = 0 Then
                ' Fixed-length strings act as buffers that FT_GetDeviceInfo writes the serial
                ' number and description into.
                sSerial = Space(16)
                sDescription = Space(64)
                ftStatus = D2XX_Unit_NET.FT_GetDeviceInfo(_FT_Handle, nType, nID, sSerial, sDescription, 0)
                If ftStatus <> 0 Then
                    WriteLogFile("Err CheckConnectUSB:FT_GetDeviceInfo:" & Format(ftStatus))
                    D2XX_Unit_NET.FT_Close(_FT_Handle)
                    _FT_Handle = 0
                    Return False
                End If

                sType = GetFtType(nType)
                sVidPid = ChgVidPid(nID)
                ' The string from ChgVidPid is upper-cased before comparing, so the hex letters
                ' may come back in either case.
                If sVidPid.ToUpper <> "0DBC0003" Then
                    RaiseEvent ConnectedUSB(False, "Other device")
                    Return False
                End If

                sErr = ""
                ' The serial line must be configured before JudgesABPM sends its first frame;
                ' InitDevice also raises InitStatus with the result.
                If Not InitDevice(sErr) Then
                    Return False
                End If

                ' On success, sConnected holds the model name, and TimeSet and dtMach hold the
                ' values read from the device.
                If Not JudgesABPM(sConnected, TimeSet, sErr, nRetryCnt, dtMach) Then
                    Return False
                End If

                ' The new model object takes over the open handle; from here the forwarding
                ' methods reach it through sConnected.
                Select Case sConnected
                    Case "TM-2431"
                        mTM2431 = New clsTM2431
                        mTM2431.SetHandle = _FT_Handle
                    Case "UA-767PC"
                        mUA767 = New clsUA767
                        mUA767.SetHandle = _FT_Handle
                    Case "UB-511USB"
                        m511USB = New clsUB511
                        m511USB.SetHandle = _FT_Handle
                    Case Else
                        RaiseEvent JudgesMach(True, "Other device", TimeSet, dtMach, sErr)
                        Return False
                End Select

                bConnected = True
                RaiseEvent JudgesMach(True, sConnected, TimeSet, dtMach, sErr)
                Exit For
            Else
                WriteLogFile("Err CheckConnectUSB:FT_GetDeviceInfo:" & sErr)
                D2XX_Unit_NET.FT_Close(_FT_Handle)
                _FT_Handle = 0
                Return False
            End If
        Next

        ' After Exit For, i still holds the index reached, at most nDevices, so a completed
        ' identification returns True.
        If i > nDevices Then
            Return False
        End If
        Return True
    End Function

    Private Sub m511USB_OpenStatus(ByVal bRet As Boolean, ByVal sErr As String, ByVal sKind As String) Handles m511USB.OpenStatus
        RaiseEvent OpenStatus(bRet, sErr, sKind)
    End Sub

    Private Sub mUA767_OpenStatus(ByVal bRet As Boolean, ByVal sErr As String, ByVal sKind As String) Handles mUA767.OpenStatus
        RaiseEvent OpenStatus(bRet, sErr, sKind)
    End Sub

    Private Sub mTM2431_OpenStatus(ByVal bRet As Boolean, ByVal sErr As String, ByVal sKind As String) Handles mTM2431.OpenStatus
        RaiseEvent OpenStatus(bRet, sErr, sKind)
    End Sub

    ''' <summary>
    ''' The model has closed its port, so the shared handle is closed here and reset to 0 so that
    ''' Dispose and CheckConnectUSB do not close it a second time; then the status is passed on.
    ''' </summary>
    Private Sub m511USB_CloseStatus(ByVal bRet As Boolean, ByVal sErr As String) Handles m511USB.CloseStatus
        D2XX_Unit_NET.FT_Close(_FT_Handle)
        _FT_Handle = 0
        RaiseEvent CloseStatus(bRet, sErr)
    End Sub

    Private Sub mUA767_CloseStatus(ByVal bRet As Boolean, ByVal sErr As String) Handles mUA767.CloseStatus
        D2XX_Unit_NET.FT_Close(_FT_Handle)
        _FT_Handle = 0
        RaiseEvent CloseStatus(bRet, sErr)
    End Sub

    Private Sub mTM2431_CloseStatus(ByVal bRet As Boolean, ByVal sErr As String) Handles mTM2431.CloseStatus
        D2XX_Unit_NET.FT_Close(_FT_Handle)
        _FT_Handle = 0
        RaiseEvent CloseStatus(bRet, sErr)
    End Sub

    ''' <summary>
    ''' Stores the log flag and log path in the module-level bgLog and sLogPath, which the
    ''' WriteLogFile calls in this class run alongside.
    ''' </summary>
    Public Function StartAction(ByVal sPath As String, Optional ByVal bLogMode As Boolean = False) As Boolean
        Try
            bgLog = bLogMode
            sLogPath = sPath
        Catch ex As Exception
            WriteLogFile("Err StartAction:" & ex.Message)
            Return False
        End Try
        Return True
    End Function

    Public Function StartWaitLoop() As Boolean
        Try
            tmrWait.Enabled = True
            bLoop = True
        Catch ex As Exception
            WriteLogFile("Err StartWaitLoop:" & ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' bMode True also forgets the identified model, so the next CheckConnectUSB that sees a device
    ''' opens and probes it again; False keeps bConnected and sConnected. _FT_Handle is not closed
    ''' here.
    ''' </summary>
    Public Function StopWaitLoop(Optional ByVal bMode As Boolean = False) As Boolean
        Try
            tmrWait.Enabled = False
            bLoop = False
            Select Case sConnected
                Case "TM-2431"
                    If Not mTM2431 Is Nothing Then
                        mTM2431.Dispose()
                        mTM2431 = Nothing
                    End If
                Case "UA-767PC"
                    If Not mUA767 Is Nothing Then
                        mUA767.Dispose()
                        mUA767 = Nothing
                    End If
                Case "UB-511USB"
                    If Not m511USB Is Nothing Then
                        m511USB.Dispose()
                        m511USB = Nothing
                    End If
            End Select
            If bMode Then
                bConnected = False
                sConnected = ""
            End If
            bLoop = False
        Catch ex As Exception
            WriteLogFile("Err StopWaitLoop:" & ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Requires an open handle and returns False without raising InitStatus when _FT_Handle is 0;
    ''' otherwise it configures the line and reports the result through InitStatus.
    ''' </summary>
    Private Function InitDevice(ByRef sErr As String) As Boolean
        Dim bRet As Boolean

        If _FT_Handle <> 0 Then
            bRet = InitRS232(_FT_Handle, sErr)
            RaiseEvent InitStatus(bRet, sErr)
            Return bRet
        End If
        Return False
    End Function

    ''' <summary>
    ''' Runs the setup steps in order and stops at the first one that fails, leaving that step's
    ''' name and driver status in sErr. For example, a failing FT_SetBaudRate leaves "Err
    ''' InitRS232:FT_SetBaudRate:" plus the status, and later steps are not tried. It returns True
    ''' only when every step returns 0.
    ''' </summary>
    Private Function InitRS232(ByVal _FT_Handle As Integer, ByRef sErr As String) As Boolean
        Dim bRet As Boolean = False
        Dim ftStatus As Integer

        ftStatus = D2XX_Unit_NET.FT_ResetDevice(_FT_Handle)
        If ftStatus <> 0 Then
            sErr = "Err InitRS232:FT_ResetDevice:" & Format(ftStatus)
            WriteLogFile(sErr)
        Else
            ' Purge mask 3 clears both the receive and transmit buffers, so no bytes from before
            ' the reset are read as a reply.
            ftStatus = D2XX_Unit_NET.FT_Purge(_FT_Handle, 3)
            If ftStatus <> 0 Then
                sErr = "Err InitRS232:FT_Purge:" & Format(ftStatus)
                WriteLogFile(sErr)
            Else
                ftStatus = D2XX_Unit_NET.FT_SetBaudRate(_FT_Handle, 9600)
                If ftStatus <> 0 Then
                    sErr = "Err InitRS232:FT_SetBaudRate:" & Format(ftStatus)
                    WriteLogFile(sErr)
                Else
                    ftStatus = D2XX_Unit_NET.FT_SetDataCharacteristics(_FT_Handle, 8, 2, 0)
                    If ftStatus <> 0 Then
                        sErr = "Err InitRS232:FT_SetDataCharacteristics:" & Format(ftStatus)
                        WriteLogFile(sErr)
                    Else
                        ftStatus = D2XX_Unit_NET.FT_SetFlowControl(_FT_Handle, 0, 17, 19)
                        If ftStatus <> 0 Then
                            sErr = "Err InitRS232:FT_SetFlowControl:" & Format(ftStatus)
                            WriteLogFile(sErr)
                        Else
                            ' A 1 ms latency timer makes the driver pass short replies up almost
                            ' at once instead of holding them until its buffer fills.
                            ftStatus = D2XX_Unit_NET.FT_SetLatencyTimer(_FT_Handle, 1)
                            If ftStatus <> 0 Then
                                sErr = "Err InitRS232:FT_SetLatencyTimer:" & Format(ftStatus)
                                WriteLogFile(sErr)
                            Else
                                bRet = True
                            End If
                        End If
                    End If
                End If
            End If
        End If
        Return bRet
    End Function

    ''' <summary>
    ''' Identifies the model in two stages. A time request answered with 26 bytes means "TM-2431";
    ''' otherwise an open-port frame is sent twice and the 6-byte answer picks "UA-767PC" or
    ''' "UB-511USB". "TM-2431" and "UA-767PC" then have their alarm schedule read into TimeSet, and
    ''' every model has its clock read into dtMach. Each call adds 1 to nRetryCnt, and a reply that
    ''' identifies no model sets 999 so the tick handler raises RetryOver at once.
    ''' </summary>
    Private Function JudgesABPM(ByRef sConnected As String, ByRef TimeSet As tTimeSet, ByRef sErr As String, ByRef nRetryCnt As Integer, ByRef dtMach As Date) As Boolean
        Dim bCont As Boolean
        Dim bRcv() As Byte
        Dim nWritten As Integer
        Dim nRcvLen As Integer
        Dim ftStatus As Integer

        nRetryCnt = nRetryCnt + 1
        ' Clears stale bytes so the reply read below belongs to this request.
        D2XX_Unit_NET.FT_Purge(_FT_Handle, 3)
        AddBcc(MsgGetTime)
        ftStatus = D2XX_Unit_NET.FT_Write_Bytes(_FT_Handle, MsgGetTime(0), MsgGetTime.Length, nWritten)
        If ftStatus <> 0 Then
            sErr = "Err JudgesABPM:OpenPort1:FT_Write_Bytes:" & Format(ftStatus)
            WriteLogFile(sErr)
            Return False
        End If
        D2XX_Unit_NET.Sleep(SLEEP_INTVAL)

        ' 26 is also the minimum reply length GetMachTimeForAutoJudge later enforces (UBound 25),
        ' so a full time reply here means the first model answered the time request.
        If WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, nRcvLen, bCont, bRcv, 26, True) Then
            ftStatus = D2XX_Unit_NET.FT_Write_Bytes(_FT_Handle, MsgAck2430(0), MsgAck2430.Length, nWritten)
            If ftStatus <> 0 Then
                sErr = "Err JudgesABPM:FT_Write_Bytes:" & Format(ftStatus)
                WriteLogFile(sErr)
                Return False
            End If
            D2XX_Unit_NET.Sleep(SLEEP_INTVAL)
            If Not ChkBcc(bRcv, 6) Then
                sErr = "Err JudgesABPM:Bcc Error"
                WriteLogFile(sErr)
                Return False
            End If
            ' Bytes 1, 2 and 5 of the reply identify the model: 51, 48 and 6 give "TM-2431", and
            ' any other values end the probe with False.
            If bRcv(1) = 51 And bRcv(2) = 48 And bRcv(5) = 6 Then
                sConnected = "TM-2431"
            Else
                Return False
            End If
        Else
            ' No answer to the time request, so the open-port frame is tried next; it is written
            ' twice with a pause between.
            D2XX_Unit_NET.FT_Purge(_FT_Handle, 3)
            AddBcc(MsgOpenPort)
            ftStatus = D2XX_Unit_NET.FT_Write_Bytes(_FT_Handle, MsgOpenPort(0), MsgOpenPort.Length, nWritten)
            If ftStatus <> 0 Then
                sErr = "Err JudgesABPM:OpenPort2:FT_Write_Bytes:" & Format(ftStatus)
                WriteLogFile(sErr)
                Return False
            End If
            D2XX_Unit_NET.Sleep(SLEEP_INTVAL)
            ftStatus = D2XX_Unit_NET.FT_Write_Bytes(_FT_Handle, MsgOpenPort(0), MsgOpenPort.Length, nWritten)
            If ftStatus <> 0 Then
                sErr = "Err JudgesABPM:OpenPort2:FT_Write_Bytes:" & Format(ftStatus)
                WriteLogFile(sErr)
                Return False
            End If
            D2XX_Unit_NET.Sleep(SLEEP_INTVAL)
            If Not WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, nRcvLen, bCont, bRcv, 6, True) Then
                ' 999 is far above the tick handler's limit of 3, so a device that answers neither
                ' request ends polling with RetryOver on this same tick.
                nRetryCnt = 999
                Return False
            End If
            ' Same positions as the first check: 55 or 53 at index 1, with 48 at index 2 and 6 at
            ' index 5, selects "UA-767PC" or "UB-511USB".
            If bRcv(1) = 55 And bRcv(2) = 48 And bRcv(5) = 6 Then
                sConnected = "UA-767PC"
            ElseIf bRcv(1) = 53 And bRcv(2) = 48 And bRcv(5) = 6 Then
                sConnected = "UB-511USB"
            Else
                nRetryCnt = 999
                sErr = "Err JudgesABPM:Other Device"
                WriteLogFile(sErr)
                Return False
            End If
        End If

        ' Drops the first reply so the array can only hold the alarm reply read below.
        bRcv = Nothing
        D2XX_Unit_NET.FT_Purge(_FT_Handle, 3)

        Select Case sConnected
            Case "TM-2431", "UA-767PC"
                AddBcc(MsgGetAlarm)
                ftStatus = D2XX_Unit_NET.FT_Write_Bytes(_FT_Handle, MsgGetAlarm(0), MsgGetAlarm.Length, nWritten)
                If ftStatus <> 0 Then
                    sErr = "Err JudgesABPM:FT_Write_Bytes:" & Format(ftStatus)
                    WriteLogFile(sErr)
                    Return False
                End If
                D2XX_Unit_NET.Sleep(SLEEP_INTVAL)
                ' The alarm reply must reach 50 bytes; the checks below rely on it holding indexes
                ' 0 to 49.
                If Not WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, nRcvLen, bCont, bRcv, 50, False) Then
                    Return False
                End If
                D2XX_Unit_NET.Sleep(SLEEP_INTVAL)

                ' The header bytes are checked first because they need only indexes 1 and 2. The
                ' refusal test reads index 5, and the length test has to pass before indexes 19 to
                ' 46 are parsed.
                If Not ((bRcv(1) = 51 Or bRcv(1) = 55) And bRcv(2) = 48) Then
                    sErr = "Err JudgesABPM:Not TM-2430 or UA767"
                    WriteLogFile(sErr)
                    Return False
                End If
                ' A reply with 1 at index 0 and 21 at index 5 is treated as a refusal, as the
                ' error text states.
                If bRcv(0) = 1 And bRcv(5) = 21 Then
                    sErr = "Err JudgesABPM:Command Refused(RCV NAK)"
                    WriteLogFile(sErr)
                    Return False
                End If
                If UBound(bRcv, 1) < 49 Then
                    sErr = "Err JudgesABPM:Lenght of Recieved Message is incomplete"
                    WriteLogFile(sErr)
                    Return False
                End If
                If Not (bRcv(6) = 2) Or Not (bRcv(7) = 68) Then
                    sErr = "Err JudgesABPM:Message is not right"
                    WriteLogFile(sErr)
                    Return False
                End If
                If Not ChkBcc(bRcv, 6) Then
                    sErr = "Err JudgesABPM:Bcc Error"
                    WriteLogFile(sErr)
                    Return False
                End If

                Select Case sConnected
                    Case "TM-2431"
                        ftStatus = D2XX_Unit_NET.FT_Write_Bytes(_FT_Handle, MsgAck2430(0), MsgAck2430.Length, nWritten)
                        If ftStatus <> 0 Then
                            sErr = "Err JudgesABPM:FT_Write_Bytes:" & Format(ftStatus)
                            WriteLogFile(sErr)
                            Return False
                        End If
                        ' The device is acknowledged before parsing, so a parse exception below
                        ' comes after the Ack has already been written.
                        With TimeSet
                            ' Each field is two ASCII hex digits: the characters "1" and "7" give
                            ' &H17 = 23, and the highest pair "FF" gives 255, which still fits a
                            ' Byte. A non-hex character throws InvalidCastException. That
                            ' exception reaches the tick handler's Catch, which logs it and ends
                            ' the pass.
                            .nMode = CInt("&H" & Chr(bRcv(19)) & Chr(bRcv(20)))
                            .hour1 = CInt("&H" & Chr(bRcv(23)) & Chr(bRcv(24)))
                            .min1 = CInt("&H" & Chr(bRcv(25)) & Chr(bRcv(26)))
                            .hour2 = CInt("&H" & Chr(bRcv(27)) & Chr(bRcv(28)))
                            .min2 = CInt("&H" & Chr(bRcv(29)) & Chr(bRcv(30)))
                            .hour3 = CInt("&H" & Chr(bRcv(31)) & Chr(bRcv(32)))
                            .min3 = CInt("&H" & Chr(bRcv(33)) & Chr(bRcv(34)))
                            .hour4 = CInt("&H" & Chr(bRcv(35)) & Chr(bRcv(36)))
                            .min4 = CInt("&H" & Chr(bRcv(37)) & Chr(bRcv(38)))
                            .hour5 = CInt("&H" & Chr(bRcv(39)) & Chr(bRcv(40)))
                            .min5 = CInt("&H" & Chr(bRcv(41)) & Chr(bRcv(42)))
                            .hour6 = CInt("&H" & Chr(bRcv(43)) & Chr(bRcv(44)))
                            .min6 = CInt("&H" & Chr(bRcv(45)) & Chr(bRcv(46)))
                        End With
                    Case "UA-767PC"
                        ftStatus = D2XX_Unit_NET.FT_Write_Bytes(_FT_Handle, MsgAck767(0), MsgAck767.Length, nWritten)
                        If ftStatus <> 0 Then
                            sErr = "Err JudgesABPM:FT_Write_Bytes:" & Format(ftStatus)
                            WriteLogFile(sErr)
                            Return False
                        End If
                        ' "UA-767PC" takes no mode from the reply; nMode is always 3 and only the
                        ' six time pairs are parsed.
                        TimeSet.nMode = 3
                        With TimeSet
                            .hour1 = CInt("&H" & Chr(bRcv(23)) & Chr(bRcv(24)))
                            .min1 = CInt("&H" & Chr(bRcv(25)) & Chr(bRcv(26)))
                            .hour2 = CInt("&H" & Chr(bRcv(27)) & Chr(bRcv(28)))
                            .min2 = CInt("&H" & Chr(bRcv(29)) & Chr(bRcv(30)))
                            .hour3 = CInt("&H" & Chr(bRcv(31)) & Chr(bRcv(32)))
                            .min3 = CInt("&H" & Chr(bRcv(33)) & Chr(bRcv(34)))
                            .hour4 = CInt("&H" & Chr(bRcv(35)) & Chr(bRcv(36)))
                            .min4 = CInt("&H" & Chr(bRcv(37)) & Chr(bRcv(38)))
                            .hour5 = CInt("&H" & Chr(bRcv(39)) & Chr(bRcv(40)))
                            .min5 = CInt("&H" & Chr(bRcv(41)) & Chr(bRcv(42)))
                            .hour6 = CInt("&H" & Chr(bRcv(43)) & Chr(bRcv(44)))
                            .min6 = CInt("&H" & Chr(bRcv(45)) & Chr(bRcv(46)))
                        End With
                End Select
            ' "UB-511USB" reads no alarm data here, so TimeSet is returned zero-initialised and
            ' only the clock is read.
            Case "UB-511USB"
        End Select

        D2XX_Unit_NET.Sleep(SLEEP_INTVAL)
        ' Runs for all three models, so a model is reported as identified only once its clock has
        ' been read and parsed.
        If Not GetMachTimeForAutoJudge(dtMach, sErr) Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Like the other public device methods, this does nothing and returns False until a tick has
    ''' identified a model. "TM-2431" takes no kick mode, so bKickMode reaches only the other two.
    ''' </summary>
    Public Function OpenPort(ByVal bKickMode As Boolean, Optional ByRef sErr As String = "") As Boolean
        Select Case sConnected
            Case "UB-511USB"
                If m511USB Is Nothing Then Return False
                Return m511USB.OpenPort(bKickMode, sErr)
            Case "UA-767PC"
                If mUA767 Is Nothing Then Return False
                Return mUA767.OpenPort(bKickMode, sErr)
            Case "TM-2431"
                If mTM2431 Is Nothing Then Return False
                Return mTM2431.OpenPort(sErr)
        End Select
        Return False
    End Function

    Public Function ClosePort(Optional ByRef sErr As String = "") As Boolean
        Select Case sConnected
            Case "UB-511USB"
                If m511USB Is Nothing Then Return False
                Return m511USB.ClosePort(sErr)
            Case "UA-767PC"
                If mUA767 Is Nothing Then Return False
                Return mUA767.ClosePort(sErr)
            Case "TM-2431"
                If mTM2431 Is Nothing Then Return False
                Return mTM2431.ClosePort(sErr)
        End Select
        Return False
    End Function

    ''' <summary>
    ''' bErase reaches only "UB-511USB"; the other models are called without it.
    ''' </summary>
    Public Function GetMeasData(ByRef MeasData() As tMeasData, Optional ByVal bErase As Boolean = False, Optional ByRef sErr As String = "") As Boolean
        Select Case sConnected
            Case "UB-511USB"
                If m511USB Is Nothing Then Return False
                Return m511USB.GetMeasData(MeasData, bErase, sErr)
            Case "UA-767PC"
                If mUA767 Is Nothing Then Return False
                Return mUA767.GetMeasData(MeasData, sErr)
            Case "TM-2431"
                If mTM2431 Is Nothing Then Return False
                Return mTM2431.GetMeasData(MeasData, sErr)
        End Select
        Return False
    End Function

    Public Function GetMachTime(ByRef dtSet As Date, Optional ByRef sErr As String = "") As Boolean
        Select Case sConnected
            Case "UB-511USB"
                If m511USB Is Nothing Then Return False
                Return m511USB.GetMachTime(dtSet, sErr)
            Case "UA-767PC"
                If mUA767 Is Nothing Then Return False
                Return mUA767.GetMachTime(dtSet, sErr)
            Case "TM-2431"
                If mTM2431 Is Nothing Then Return False
                Return mTM2431.GetMachTime(dtSet, sErr)
        End Select
        Return False
    End Function

    Public Function SetMachTime(ByVal dtSet As Date, Optional ByRef sErr As String = "") As Boolean
        Select Case sConnected
            Case "UB-511USB"
                If m511USB Is Nothing Then Return False
                Return m511USB.SetMachTime(dtSet, sErr)
            Case "UA-767PC"
                If mUA767 Is Nothing Then Return False
                Return mUA767.SetMachTime(dtSet, sErr)
            Case "TM-2431"
                If mTM2431 Is Nothing Then Return False
                Return mTM2431.SetMachTime(dtSet, sErr)
        End Select
        Return False
    End Function

    ''' <summary>
    ''' The ID number exists only for "UA-767PC" and "UB-511USB"; "TM-2431" always gets False.
    ''' </summary>
    Public Function GetIDNumber(ByRef sIDNumber As String, Optional ByRef sErr As String = "") As Boolean
        Select Case sConnected
            Case "UB-511USB"
                If m511USB Is Nothing Then Return False
                Return m511USB.GetIDNumber(sIDNumber, sErr)
            Case "UA-767PC"
                If mUA767 Is Nothing Then Return False
                Return mUA767.GetIDNumber(sIDNumber, sErr)
            Case "TM-2431"
                Return False
        End Select
        Return False
    End Function

    Public Function SetIDNumber(ByVal sIDNumber As String, Optional ByRef sErr As String = "") As Boolean
        Select Case sConnected
            Case "UB-511USB"
                If m511USB Is Nothing Then Return False
                Return m511USB.SetIDNumber(sIDNumber, sErr)
            Case "UA-767PC"
                If mUA767 Is Nothing Then Return False
                Return mUA767.SetIDNumber(sIDNumber, sErr)
            Case "TM-2431"
                Return False
        End Select
        Return False
    End Function

    Public Function GetAlarmInfo(ByRef TimeSet As tTimeSet, Optional ByRef sErr As String = "") As Boolean
        Select Case sConnected
            Case "UB-511USB"
                If m511USB Is Nothing Then Return False
                Return m511USB.GetAlarmInfo(TimeSet, sErr)
            Case "UA-767PC"
                If mUA767 Is Nothing Then Return False
                Return mUA767.GetAlarmInfo(TimeSet, sErr)
            Case "TM-2431"
                If mTM2431 Is Nothing Then Return False
                Return mTM2431.GetAlarmInfo(TimeSet, sErr)
        End Select
        Return False
    End Function

    ''' <summary>
    ''' The display, ID and set options reach only "TM-2431"; the other two models get just TimeSet.
    ''' </summary>
    Public Function SetAlarmInfo(ByVal TimeSet As tTimeSet, Optional ByVal bDisp As Boolean = True, Optional ByVal bBuzzer As Boolean = True, Optional ByVal nID As Short = 1, Optional ByVal nSet As Short = 1, Optional ByRef sErr As String = "") As Boolean
        Select Case sConnected
            Case "UB-511USB"
                If m511USB Is Nothing Then Return False
                Return m511USB.SetAlarmInfo(TimeSet, sErr)
            Case "UA-767PC"
                If mUA767 Is Nothing Then Return False
                Return mUA767.SetAlarmInfo(TimeSet, sErr)
            Case "TM-2431"
                If mTM2431 Is Nothing Then Return False
                Return mTM2431.SetAlarmInfo(TimeSet, bDisp, nID, nSet, sErr)
        End Select
        Return False
    End Function

    Public Function StartMeas(Optional ByRef sErr As String = "") As Boolean
        Select Case sConnected
            Case "UB-511USB"
                If m511USB Is Nothing Then Return False
                Return m511USB.StartMeas(sErr)
            Case "UA-767PC"
                If mUA767 Is Nothing Then Return False
                Return mUA767.StartMeas(sErr)
            Case "TM-2431"
                If mTM2431 Is Nothing Then Return False
                Return mTM2431.StartMeas(sErr)
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Stopping a measurement is forwarded only for "TM-2431"; the other models return False.
    ''' </summary>
    Public Function StopMeas(Optional ByRef sErr As String = "") As Boolean
        Select Case sConnected
            Case "UB-511USB"
                Return False
            Case "UA-767PC"
                Return False
            Case "TM-2431"
                If mTM2431 Is Nothing Then Return False
                Return mTM2431.StopMeas(sErr)
        End Select
        Return False
    End Function

    Public Function EraseData(Optional ByRef sErr As String = "") As Boolean
        Select Case sConnected
            Case "UB-511USB"
                If m511USB Is Nothing Then Return False
                Return m511USB.EraseData(sErr)
            Case "UA-767PC"
                If mUA767 Is Nothing Then Return False
                Return mUA767.EraseData(sErr)
            Case "TM-2431"
                If mTM2431 Is Nothing Then Return False
                Return mTM2431.EraseData(sErr)
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Forwarded only for "TM-2431"; the other models return False.
    ''' </summary>
    Public Function GetInfo(ByVal nMode As Short, ByRef stmp As String, Optional ByRef sErr As String = "") As Boolean
        Select Case sConnected
            Case "UB-511USB"
                Return False
            Case "UA-767PC"
                Return False
            Case "TM-2431"
                If mTM2431 Is Nothing Then Return False
                Return mTM2431.GetInfo(nMode, stmp, sErr)
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Every branch returns False; no model object is called.
    ''' </summary>
    Public Function GetMaxPrsOrFirstPrs(ByVal nMode As Short, ByRef nPrs As Short, Optional ByRef sErr As String = "") As Boolean
        Select Case sConnected
            Case "UB-511USB"
                Return False
            Case "UA-767PC"
                Return False
            Case "TM-2431"
                Return False
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Reads the device clock during probing. It resends the time request while WaitAndRcvtLoop
    ''' reports bCont True and parses only the last reply. That reply is validated, acknowledged
    ''' with the current model's Ack, and its hex fields are built into a Date. It returns True only
    ''' when parsing completes; a failed check leaves sErr set, sends no Ack and returns False.
    ''' </summary>
    Friend Function GetMachTimeForAutoJudge(ByRef dtMachTime As Date, Optional ByRef sErr As String = "") As Boolean
        Dim bCont As Boolean
        Dim bRcv() As Byte
        Dim nWritten As Integer
        Dim nRcvLen As Integer
        Dim bRet As Boolean = False
        Dim ftStatus As Integer

        D2XX_Unit_NET.FT_Purge(_FT_Handle, 3)
        AddBcc(MsgGetTime)
        Do
            ftStatus = D2XX_Unit_NET.FT_Write_Bytes(_FT_Handle, MsgGetTime(0), MsgGetTime.Length, nWritten)
            If ftStatus <> 0 Then
                sErr = "Err GetMachTime:FT_Write_Bytes:" & Format(ftStatus)
                WriteLogFile(sErr)
                Return False
            End If
            D2XX_Unit_NET.Sleep(SLEEP_INTVAL)
            If Not WaitAndRcvtLoop(_FT_Handle, MAX_TMOUT, MAX_RETRY, SLEEP_INTVAL, False, nRcvLen, bCont, bRcv, 26, False) Then
                Return False
            End If
            D2XX_Unit_NET.Sleep(SLEEP_INTVAL)
        Loop While bCont

        ' The checks run in order: refusal, length of at least 26 (UBound 25), the fixed bytes 2,
        ' 68, 65 and 48 at indexes 6, 7, 13 and 14, then the BCC. The first one that fails sets
        ' sErr and skips the rest.
        If bRcv(0) = 1 And bRcv(5) = 21 Then
            sErr = "Err GetMachTime:Command Refused(RCV NAK)"
            WriteLogFile(sErr)
        ElseIf UBound(bRcv, 1) < 25 Then
            sErr = "Err GetMachTime:Lenght of Recieved Message is incomplete"
            WriteLogFile(sErr)
        ElseIf Not (bRcv(6) = 2) Or Not (bRcv(7) = 68) Or Not (bRcv(13) = 65) Or Not (bRcv(14) = 48) Then
            sErr = "Err GetMachTime:Message is not right"
            WriteLogFile(sErr)
        ElseIf Not ChkBcc(bRcv, 6) Then
            sErr = "Err GetMachTime:Bcc Error"
            WriteLogFile(sErr)
        Else
            Dim sYear As String
            Dim sMonth As String
            Dim sDay As String
            Dim sHour As String
            Dim sMin As String
            Dim sCulture As String
            Dim ci As System.Globalization.CultureInfo

            ' The Ack goes to the device before the fields are parsed, so a bad field still counts
            ' as acknowledged on the device side.
            Select Case sConnected
                Case "TM-2431"
                    ftStatus = D2XX_Unit_NET.FT_Write_Bytes(_FT_Handle, MsgAck2430(0), MsgAck2430.Length, nWritten)
                    If ftStatus <> 0 Then
                        sErr = "Err GetMachTime:FT_Write_Bytes:" & Format(ftStatus)
                        WriteLogFile(sErr)
                        Return False
                    End If
                Case "UA-767PC"
                    ftStatus = D2XX_Unit_NET.FT_Write_Bytes(_FT_Handle, MsgAck767(0), MsgAck767.Length, nWritten)
                    If ftStatus <> 0 Then
                        sErr = "Err GetMachTime:FT_Write_Bytes:" & Format(ftStatus)
                        WriteLogFile(sErr)
                        Return False
                    End If
                Case "UB-511USB"
                    ftStatus = D2XX_Unit_NET.FT_Write_Bytes(_FT_Handle, MsgAck511(0), MsgAck511.Length, nWritten)
                    If ftStatus <> 0 Then
                        sErr = "Err GetMachTime:FT_Write_Bytes:" & Format(ftStatus)
                        WriteLogFile(sErr)
                        Return False
                    End If
            End Select

            ' Each field is a two-character hex pair; the year adds 1900 to its pair value and
            ' pads to four digits. For example, the characters "0" and "C" give &H0C = 12, so
            ' sMonth is "12". A non-hex character throws, and the exception reaches the caller.
            sYear = Format(CInt("&H" & Chr(bRcv(15)) & Chr(bRcv(16))) + 1900, "0000")
            sMonth = Format(CInt("&H" & Chr(bRcv(17)) & Chr(bRcv(18))), "00")
            sDay = Format(CInt("&H" & Chr(bRcv(19)) & Chr(bRcv(20))), "00")
            sHour = Format(CInt("&H" & Chr(bRcv(21)) & Chr(bRcv(22))), "00")
            sMin = Format(CInt("&H" & Chr(bRcv(23)) & Chr(bRcv(24))), "00")

            ' sArea is appended only when it is not empty, so "en" with "US" gives "en-US" and
            ' "ja" with no area gives "ja". A name .NET does not know makes the CultureInfo
            ' constructor throw. The True argument lets user overrides of the culture apply.
            sCulture = sLang & IIf(sArea <> "", "-" & sArea, "")
            ci = New System.Globalization.CultureInfo(sCulture, True)

            ' Each branch builds the string in the same order as its pattern, so the parsed
            ' DateTime is the same whatever the culture. "ru" or any other language builds the date
            ' from the fields directly.
            Select Case sLang
                Case "ja"
                    dtMachTime = DateTime.ParseExact(sYear & "/" & sMonth & "/" & sDay & " " & sHour & ":" & sMin & ":00", "yyyy/MM/dd HH:mm:00", ci, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
                Case "en"
                    Select Case sArea
                        Case "US"
                            dtMachTime = DateTime.ParseExact(sMonth & "-" & sDay & "-" & sYear & " " & sHour & ":" & sMin & ":00", "MM-dd-yyyy HH:mm:00", ci, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
                        Case Else
                            dtMachTime = DateTime.ParseExact(sDay & "-" & sMonth & "-" & sYear & " " & sHour & ":" & sMin & ":00", "dd-MM-yyyy HH:mm:00", ci, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
                    End Select
                Case "fr", "es"
                    dtMachTime = DateTime.ParseExact(sDay & "-" & sMonth & "-" & sYear & " " & sHour & ":" & sMin & ":00", "dd-MM-yyyy HH:mm:00", ci, System.Globalization.DateTimeStyles.NoCurrentDateDefault)
                Case Else
                    ' Builds the Date from the numbers directly, so an out-of-range field, such as
                    ' month 13, throws here, just as ParseExact does in the other branches.
                    dtMachTime = New Date(CInt(sYear), CInt(sMonth), CInt(sDay), CInt(sHour), CInt(sMin), 0)
            End Select

            bRet = True
        End If

        Return bRet
    End Function

End Class
