' Shared helpers for a program that talks to a device through the D2XX library. They frame packets
' with a byte-sum check, encode values as two ASCII hex digits, poll the receive queue until a
' full reply or a timeout, and pick a language and area from the user's locale setting. Most
' helpers report failures through WriteLogFile, which writes nothing until bgLog is True and needs
' sLogPath set first. AddBcc and ChkBcc compute the same low-byte sum: one writes it and the other
' verifies it. WaitAndRcvtLoop hands its caller a retry flag and a retry count that it keeps
' across calls.
Option Explicit On 

Imports Microsoft.Win32.Registry
Imports Microsoft.Win32.RegistryKey

Module modABPM

    ''' <summary>
    ''' Masks the signed TickCount into a Long so the millisecond counter reads 0 to 4294967295
    ''' instead of going negative. WaitAndRcvtLoop subtracts two readings of it to measure elapsed
    ''' time.
    ''' </summary>
    Public Function timeGetTime() As Long
        Return Environment.TickCount And &HFFFFFFFFL
    End Function

    'Changes 20-10-200701   -------------------------------------------
    '##Change LanguageSetup Region begin
    '   CultureInfo
    '   ja=Japanese,en=English,fr=France,es=Spain,zh=Chinese,ru=Russian
    'Changes 20-10-200701 END -------------------------------------------

    Public Const TM2431 As String = "TM-2431"
    Public Const UA767PC As String = "UA-767PC"
    Public Const UB511USB As String = "UB-511USB"

    Public Const VID As String = "0DBC"
    Public Const PID As String = "0003"

    Public Const JA As String = "ja"
    Public Const EN As String = "en"
    Public Const FR As String = "fr"
    Public Const ES As String = "es"
    Public Const ZH As String = "zh"
    Public Const RU As String = "ru"

    Public Const JP As String = "JP"
    Public Const US As String = "US"
    Public Const UK As String = "GB"
    Public Const FRR As String = "FR"
    Public Const ESS As String = "ES"
    Public Const CHS As String = "CHS"
    Public Const RUU As String = "RU"

    ''' <summary>
    ''' WaitAndRcvtLoop matches SH and NAK: a reply that starts with SH and has NAK as its sixth
    ''' byte ends the wait at once.
    ''' </summary>
    Public Const ACK As Byte = CType(6, Byte)
    Public Const NAK As Byte = CType(21, Byte)
    Public Const ENQ As Byte = CType(5, Byte)
    Public Const EOT As Byte = CType(4, Byte)
    Public Const SH As Byte = CType(1, Byte)
    Public Const SX As Byte = CType(2, Byte)
    Public Const XON As Byte = CType(17, Byte)      '0x11
    Public Const XOFF As Byte = CType(19, Byte)     '0x13

    ''' <summary>
    ''' WriteLogFile reads the logging switch and folder, so set both before logging is wanted.
    ''' sLang and sArea are module-wide variables, separate from the same-named ByRef parameters of
    ''' GetLangInfo.
    ''' </summary>
    Public sLogPath As String
    Public bgLog As Boolean
    Public sLang, sArea As String

    Public Sub WriteLogFile(ByVal sWriteMsg As String)

        Dim oFs As IO.FileStream
        Dim oSw As IO.StreamWriter

        ' Returns before touching the file system when logging is off, so sLogPath may stay unset
        ' in that case.
        If Not bgLog Then Exit Sub
        ' Keeps one log file per day, named CommABPM_ plus the yyyyMMdd date, inside sLogPath.
        ' OpenWrite creates the file if needed but starts at offset 0, so the seek below is what
        ' makes each line append instead of overwriting earlier text.
        oFs = IO.File.OpenWrite(sLogPath & "\CommABPM" & "_" & Format(Now, "yyyyMMdd") & ".log")
        oSw = New IO.StreamWriter(oFs, System.Text.Encoding.GetEncoding(932))
        oSw.BaseStream.Seek(0, System.IO.SeekOrigin.End)
        oSw.WriteLine(Format(Now(), "yyyy/MM/dd HH:mm:ss") & " " & sWriteMsg)
        oSw.Flush()
        oSw.Close()
    End Sub

    ''' <summary>
    ''' Sums buf(1) through the second-to-last element, skipping index 0, and stores the sum's low
    ''' byte in the last element. For example, {x, 200, 100, 0} sums to 300, and 300 Mod 256 puts 44
    ''' in the last slot. Returns False and logs the error if indexing fails, such as on an empty
    ''' array.
    ''' </summary>
    Public Function AddBcc(ByRef buf() As Byte) As Boolean

        Dim ii As Integer
        Dim nBcc As Long

        AddBcc = False
        On Error GoTo AddBccEr
        For ii = 1 To UBound(buf) - 1
            nBcc = nBcc + buf(ii)
        Next
        buf(UBound(buf)) = CType(nBcc Mod 256, Byte)

        AddBcc = True
        Exit Function

AddBccEr:
        WriteLogFile("Err AddBcc:" & Err.Description)
    End Function

    ''' <summary>
    ''' Sums from nOffSet + 1 to the second-to-last byte, so nOffSet skips leading bytes that lie
    ''' outside the sum; nOffSet 0 gives exactly AddBcc's range. Returns True only when the last
    ''' byte equals the sum Mod 256. A mismatch gives False, and an indexing error gives False and
    ''' is also logged.
    ''' </summary>
    Public Function ChkBcc(ByVal buf() As Byte, ByVal nOffSet As Integer) As Boolean
        Dim ii As Integer
        Dim nBcc As Long

        ChkBcc = False
        On Error GoTo ChkBccEr
        For ii = nOffSet + 1 To UBound(buf) - 1
            nBcc = nBcc + buf(ii)
        Next

        If buf(UBound(buf)) = nBcc Mod 256 Then
            Return True
        Else
            Return ChkBcc
        End If

ChkBccEr:
        WriteLogFile("Err ChkBcc:" & Err.Description)
    End Function

    ''' <summary>
    ''' Writes nPara as two ASCII hex characters, the high digit into byTmp1. For example, 60 gives
    ''' "3C", so byTmp1 is 51 and bytmp2 is 67. Padding with "00" and keeping the right two
    ''' characters gives small values a leading zero (5 becomes "05") and drops higher digits of
    ''' larger ones (&amp;H1A5 becomes "A5").
    ''' </summary>
    Public Function TransAsciiToByte(ByVal nPara As Integer _
                             , ByRef byTmp1 As Byte _
                             , ByRef bytmp2 As Byte) As Boolean

        Dim sTmp As String
        Dim ex As Exception

        Try

            sTmp = Microsoft.VisualBasic.Right("00" & Hex(nPara), 2)
            byTmp1 = CType(AscW(Left(sTmp, 1)), Byte)
            bytmp2 = CType(AscW(Right(sTmp, 1)), Byte)

        Catch ex
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Maps a device type code from 0 to 5 to a chip name; any other code returns an empty string.
    ''' </summary>
    Public Function GetFtType(ByVal lngFT_Type As Long) As String
        Dim sFtTypeStr As String = ""

        Select Case lngFT_Type
            Case "0" 'ft232/7245 BM Device
                sFtTypeStr = "FT232/245BM"
            Case "1" 'ft232/7245 AM Device
                sFtTypeStr = "FT232/245AM"
            Case "2" 'ft8U100AX Device
                sFtTypeStr = "FT8U100AX"
            Case "3"
                sFtTypeStr = "Unknown"
            Case "4"
                sFtTypeStr = "FT2232C"
            Case "5"
                sFtTypeStr = "FT232R"
        End Select
        Return sFtTypeStr

    End Function

    ''' <summary>
    ''' Returns ID in hex, left-padded with zeros to eight digits; for example, 3516 gives
    ''' "00000DBC".
    ''' </summary>
    Public Function ChgVidPid(ByVal ID As Integer) As String
        Dim sID As String

        sID = Hex(ID)
        While Len(sID) < 8
            sID = "0" & sID
        End While
        Return sID

    End Function

    '-------------------------------------------------------------------------------
    '   機能：受信データをバッファに移す（ＦＴ用）
    '
    '   引数：_FT_Handle    オープンしたポートのハンドル
    '         byteData      受信データを格納するためのバッファへのポインタ
    '
    '   戻値：True:正常、False:受信エラーの場合
    '-------------------------------------------------------------------------------
    Public Function WaitAndRcvtLoop(ByVal _FT_Handle As Integer _
                                  , ByVal nMaxTimeOut As Integer _
                                  , ByVal nMaxRetry As Integer _
                                  , ByVal nSleep As Integer _
                                  , ByVal bMeasData As Boolean _
                                  , ByRef nRetry As Integer _
                                  , ByRef bRetry As Boolean _
                                  , ByRef byteData() As Byte _
                                  , Optional ByVal nChkSize As Integer = 6 _
                                  , Optional ByVal bNotErr As Boolean = False) As Boolean

        ' Polls the receive queue and appends each chunk read to byteData until the reply is
        ' complete, a refusal frame arrives, or nMaxTimeOut ms pass. A True result alone does not
        ' mean the data is complete: bRetry True means the timeout hit while retries remain. This
        ' routine increments nRetry but never resets it, so the count builds up across calls.
        ' bNotErr only silences logging.
        Dim nRet As Integer
        Dim nReadLen As Integer

        Dim nRcvLen As Integer
        Dim lngTiket1, lngTiket2 As Long
        Dim TmpData() As Byte
        Dim i As Integer
        Dim nTmp As Integer

        Dim nAmount As Integer

        Dim sErrMsg As String

        nRcvLen = 0
        nTmp = 0

        ' The start time is taken once, so the timeout covers the whole call and is not extended
        ' when data arrives.
        lngTiket2 = timeGetTime()

        While (True)
            '入力バッファのデータ量をチェックする
            nRet = D2XX_Unit_NET.FT_GetQueueStatus(_FT_Handle, nAmount)
            ' A failed queue query is only logged; the loop carries on with whatever nAmount
            ' holds.
            If nRet <> CType(D2XX_Unit_NET.FT_Status.FT_OK, Integer) Then
                If Not bNotErr Then
                    sErrMsg = "Err WaitAndRcvtLoop:FT_GetQueueStatus:" & Format(nRet)
                    WriteLogFile(sErrMsg)
                End If
            End If

            If nAmount <> 0 Then
                nRcvLen = nRcvLen + nAmount
                ReDim TmpData(nAmount - 1)

                '入力バッファのデータを引き取る
                nRet = D2XX_Unit_NET.FT_Read_Bytes(_FT_Handle, TmpData(0), nAmount, nReadLen)

                If nRet <> D2XX_Unit_NET.FT_Status.FT_OK Then
                    If Not bNotErr Then
                        WriteLogFile("Err RcvAndStoreData:FT_Read_Bytes:" & Format(nRet))
                    End If
                    Return False
                End If

                ' Grows byteData to exactly the bytes received so far and copies the new chunk
                ' after the earlier ones, so a larger array passed in is cut to this size.
                ReDim Preserve byteData(0 To nRcvLen - 1)
                For i = 0 To nAmount - 1
                    byteData(nRcvLen - nAmount + i) = TmpData(i)
                Next i

                ' Outside measurement mode, the reply counts as complete once nChkSize bytes (6 by
                ' default) have arrived.
                If Not bMeasData Then
                    If nRcvLen >= nChkSize Then
                        Exit While
                    End If
                End If
                'Changes 20080306 for TM--2431 -----------------------------------------------------
                If nRcvLen >= 6 AndAlso (byteData(0) = modABPM.SH And byteData(5) = modABPM.NAK) Then
                    'NAK,nRcvLen=6
                    bRetry = False
                    ' A refusal frame ends the call as a finished reply, with bRetry cleared so no
                    ' resend is asked for.
                    Return (True)
                End If
                ' In measurement mode, bytes 10 to 13 hold four ASCII hex digits giving a length,
                ' and the full reply is 16 bytes longer than that. For example, "0020" gives 32,
                ' so the loop waits for 48 bytes.
                If bMeasData And nRcvLen >= 14 Then
                    '0xAA,0x0A,0x00,0x0A,0x01,len("0xda")=4,
                    'Changes 20080306 END --------------------------------------------------------------
                    nTmp = 16 + CInt("&H" & Chr(byteData(10)).ToString _
                                      & Chr(byteData(11)).ToString _
                                      & Chr(byteData(12)).ToString _
                                      & Chr(byteData(13)).ToString)
                    If nRcvLen >= nTmp Then
                        Exit While
                    End If
                End If
            End If

            lngTiket1 = timeGetTime()   '現在の時間を取得
            ' With nMaxRetry 3 and nRetry starting at 0, the first two timeouts return True with
            ' bRetry set, and the third raises nRetry to 3 and returns False.
            If lngTiket1 - lngTiket2 >= nMaxTimeOut Then
                'タイムアウトをチェックする
                nRetry = nRetry + 1
                If nRetry >= nMaxRetry Then
                    If Not bNotErr Then
                        sErrMsg = "Err WaitAndRcvtLoop:Rcv TimeOut"
                        WriteLogFile(sErrMsg)
                    End If
                    bRetry = False
                    Return (False)
                Else
                    bRetry = True
                    Return (True)
                End If
            End If
            ' Measurement replies are polled five times less often; nSleep 10 waits 50 ms between
            ' polls.
            D2XX_Unit_NET.Sleep(CType(IIf(bMeasData, nSleep * 5, nSleep), Integer))
        End While
        ' Reached only through Exit While, which means a complete reply.
        bRetry = False
        Return (True)

    End Function

    '-----GetLangInfo---------------------------------------------------
    '機能: OS英語と日本語の変換関数
    '-------------------------------------------------------------------
    Public Function GetLangInfo(ByRef sLang As String _
                               , ByRef sArea As String)


        ' Reads the Locale value under the current user's Control Panel\International key and sets
        ' the ByRef pair; the function returns nothing itself, so callers read the parameters. A
        ' missing key or value leaves sGet as Nothing through the ?. operator. That case, and any
        ' locale not listed, ends in the final Else with EN and UK.
        Dim RegKey As Microsoft.Win32.RegistryKey
        Dim sGet As Object


        RegKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Control Panel\International", False)
        sGet = RegKey?.GetValue("Locale")
        If sGet = "00000411" Then
            sLang = JA
            sArea = JP
        ElseIf sGet = "00000409" Then
            sLang = EN
            sArea = US
        ElseIf sGet = "00000809" Then
            sLang = EN
            sArea = UK
        ElseIf sGet = "0000040C" OrElse sGet = "00000C0C" Then
            sLang = FR
            sArea = FRR
        ElseIf sGet = "00000C0A" OrElse sGet = "0000080A" OrElse _
            sGet = "0000200A" OrElse sGet = "0000240A" OrElse sGet = "0000280A" OrElse _
            sGet = "00002C0A" OrElse sGet = "0000300A" OrElse sGet = "0000340A" OrElse _
            sGet = "0000380A" OrElse sGet = "00003C0A" OrElse sGet = "0000400A" Then
            sLang = ES
            sArea = ESS
        ElseIf sGet = "00000419" Then
            sLang = RU
            sArea = RUU
        Else
            sLang = EN
            sArea = UK
        End If

    End Function
End Module
