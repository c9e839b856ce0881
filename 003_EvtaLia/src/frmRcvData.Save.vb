' Saves a received batch of readings and prepares recorder settings. SaveMeasData first checks
' tMeasData. It then writes one MeasMain header for the patient in lblID and reads that header
' back to get its ID. Next it stores one MeasSub row per tMeasData entry under that ID, rounds the
' header's start and hour span from the kept rows, and touches the patient's update time. SetMeasC
' turns the six tTimeSet slots into start times and intervals through ChgTimeSet. The form fields
' sLang, sArea, sAutoMach, LoginName and objDB are shared by these steps.
Option Strict Off
Option Explicit On 
Imports System.Security.Cryptography
Imports System.Text
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.CalcEngine
Imports FarPoint.Win.Spread.CellType
Imports ControlDB
Imports CommABPM

Partial Public Class frmRcvData
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only after every database step succeeds. Any failure shows strErrText in a
    ''' message box and returns False at once, leaving earlier writes in place.
    ''' </summary>
    Private Function SaveMeasData() As Boolean

        Dim strSQL As String
        Dim strKey As String
        Dim dtStart As Date
        Dim intRcdCnt As Long
        Dim i As Long
        Dim tMeasMain() As clsMeasMain.tMeasMain
        Dim tMeasSub() As clsMeasSub.tMeasSub
        Dim tPatient() As clsPatient.tPatient
        Dim tBackPatient As clsPatient.tPatient
        Dim strErrText As String
        Dim DType As System.DateTime
        Dim lngRet As Long
        Dim bRet As Boolean
        Dim sDateTime As String
        Dim ci As System.Globalization.CultureInfo

        ' Culture name is the language plus an optional area, so "en" with "US" gives "en-US" and
        ' an empty area gives just "en". ParseExact below uses it, so it must match the format
        ' chosen by ChgDateFormatNo.
        ci = New System.Globalization.CultureInfo(sLang & _
                CStr(IIf(sArea <> "", "-" & sArea, "")), True)

        bRet = False

        'レコード有りを確認
        If UBound(tMeasData) < 0 Then
            ' An empty tMeasData has UBound -1. The user gets a warning and nothing is written.
            MsgBox(rm.GetString("M1043"), MsgBoxStyle.Exclamation, rm.GetString("C2"))
            Exit Function
        End If

        'MeasMain追加
        ReDim tMeasMain(0)
        i = 0
        tMeasMain(i).PatientID = CLng(lblID.Text.Trim)
        tMeasMain(i).MeasDateTime = Now
        tMeasMain(i).MeasMach = sAutoMach
        tMeasMain(i).CreateUserName = LoginName
        tMeasMain(i).DataSelected = True

        ' Clears the selection flags on all earlier headers of this patient, so the header
        ' inserted next is the only one with DataSelected set.
        strSQL = "UPDATE MeasMain SET LastSelected = False , " & _
                                    "DataSelected = False " & _
                                    "WHERE PatientID = " & _
                                    CStr(tMeasMain(0).PatientID)
        If Not objDB.ExecuteFreeSQL(strSQL, strErrText) Then
            MsgBox(strErrText, MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Function
        End If

        If Not objDB.MeasMain.InsertRecord(tMeasMain(0), strErrText) Then
            MsgBox(strErrText, MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Function
        End If

        Erase tMeasMain
        ' Newest first, so index 0 is taken to be the header just inserted with MeasDateTime =
        ' Now. Its ID, kept as text in sDateTime, keys every MeasSub row and the later header
        ' update.
        strKey = "WHERE PatientID =" & lblID.Text.Trim & " ORDER BY MeasDateTime DESC"
        If Not objDB.MeasMain.GetData(strKey, tMeasMain, intRcdCnt, strErrText) Then
            MsgBox(strErrText, MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Function
        End If

        sDateTime = CStr(tMeasMain(0).ID)

        'MeasSub追加
        ReDim tMeasSub(UBound(tMeasData))
        For i = 0 To UBound(tMeasData)
            tMeasSub(i).MeasureID = CLng(sDateTime)
            ' Builds the reading's date and time as text in the field order the language and area
            ' expect. For example, hh 7 and nn 5 end in "07:05:00". The year, month and day order
            ' must match the pattern from ChgDateFormatNo.
            Select Case sLang
                Case "ja"
                    strSQL = Format(tMeasData(i).yy, "0000") & "/" & _
                                Format(tMeasData(i).mm, "00") & "/" & _
                                Format(tMeasData(i).dd, "00") & " " & _
                                Format(tMeasData(i).hh, "00") & ":" & _
                                Format(tMeasData(i).nn, "00") & ":00"
                Case "en"
                    Select Case sArea
                        Case "US"
                            strSQL = Format(tMeasData(i).mm, "00") & "-" & _
                                        Format(tMeasData(i).dd, "00") & "-" & _
                                        Format(tMeasData(i).yy, "0000") & " " & _
                                        Format(tMeasData(i).hh, "00") & ":" & _
                                        Format(tMeasData(i).nn, "00") & ":00"
                        Case Else
                            strSQL = Format(tMeasData(i).dd, "00") & "-" & _
                                        Format(tMeasData(i).mm, "00") & "-" & _
                                        Format(tMeasData(i).yy, "0000") & " " & _
                                        Format(tMeasData(i).hh, "00") & ":" & _
                                        Format(tMeasData(i).nn, "00") & ":00"
                    End Select
                Case "fr", "es", "ru"
                    strSQL = Format(tMeasData(i).dd, "00") & "-" & _
                                Format(tMeasData(i).mm, "00") & "-" & _
                                Format(tMeasData(i).yy, "0000") & " " & _
                                Format(tMeasData(i).hh, "00") & ":" & _
                                Format(tMeasData(i).nn, "00") & ":00"
                Case "zh"
                    strSQL = Format(tMeasData(i).yy, "0000") & "-" & _
                                Format(tMeasData(i).mm, "00") & "-" & _
                                Format(tMeasData(i).dd, "00") & " " & _
                                Format(tMeasData(i).hh, "00") & ":" & _
                                Format(tMeasData(i).nn, "00") & ":00"
            End Select

            ' ParseExact needs the text to match the pattern exactly. A mismatch throws a
            ' FormatException, which this method does not catch.
            tMeasSub(i).MeasDateTime = Date.ParseExact(strSQL, _
                    ChgDateFormatNo(sLang, sArea) & " HH:mm:ss", ci, Globalization.DateTimeStyles.NoCurrentDateDefault)
            ' A reading with a nonzero error code or the ExDup flag is still stored but marked
            ' Exclude. That keeps it out of the start and span calculation below.
            If tMeasData(i).errcode = 0 And tMeasData(i).ExDup = False Then
                tMeasSub(i).Exclude = False
            Else
                tMeasSub(i).Exclude = True
            End If
            tMeasSub(i).Sleep = False
            tMeasSub(i).Manual = False
            tMeasSub(i).DataID = ""
            ' The comment text comes from the error code, and the raw code is also kept as text in
            ' OError.
            tMeasSub(i).Comment = GetErrText(tMeasData(i).errcode)
            ' Received readings go into the O-prefixed columns, with KorO fixed at 2 and Sleep and
            ' Manual cleared.
            tMeasSub(i).KorO = 2
            tMeasSub(i).OPp = tMeasData(i).SysDia
            tMeasSub(i).ODia = tMeasData(i).dia
            tMeasSub(i).OPul = tMeasData(i).pul
            tMeasSub(i).OError = CStr(tMeasData(i).errcode)
            tMeasSub(i).OEcode = tMeasData(i).eventcode

        Next i

        ' All rows are written in one PutData call after the loop has filled the whole array.
        If Not objDB.MeasSub.PutData(tMeasSub, strErrText) Then
            MsgBox(strErrText, MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Function
        End If

        'Start時刻の取得
        strKey = "WHERE MeasureID = " & sDateTime & " AND Exclude = FALSE ORDER BY MeasDateTime"
        ' Reads back only the non-excluded rows in time order, so index 0 is the earliest kept
        ' reading and the last index is the latest.
        If Not objDB.MeasSub.GetData(strKey, tMeasSub, intRcdCnt, strErrText) Then
            MsgBox(strErrText, MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Function
        End If

        'MeasMain更新
        i = 0
        ' StartAll is the earliest kept reading cut down to its hour by removing minutes and
        ' seconds. For example, 08:47:00 becomes 08:00:00.
        tMeasMain(i).StartAll = tMeasSub(0).MeasDateTime
        tMeasMain(i).StartAll = DateAdd(DateInterval.Minute, CDbl(0 - tMeasMain(i).StartAll.Minute), tMeasMain(i).StartAll)
        tMeasMain(i).StartAll = DateAdd(DateInterval.Second, CDbl(0 - tMeasMain(i).StartAll.Second), tMeasMain(i).StartAll)
        tMeasMain(i).StartPart = tMeasMain(i).StartAll
        ' The latest kept reading is rounded up to the next full hour unless it already sits on
        ' the hour. For example, 17:20 becomes 18:00.
        dtStart = tMeasSub(UBound(tMeasSub)).MeasDateTime
        If Minute(dtStart) <> 0 Then
            dtStart = DateAdd(DateInterval.Hour, CDbl(1), dtStart)
            dtStart = DateAdd(DateInterval.Minute, CDbl(0 - dtStart.Minute), dtStart)
            dtStart = DateAdd(DateInterval.Second, CDbl(0 - dtStart.Second), dtStart)
        End If
        ' Hour span from StartAll to the rounded end. Starting at 08:00, an end of 17:20 rounds to
        ' 18:00 and gives 10. An end of exactly 17:00 gives 9 here, and the next line adds 1 so
        ' both cases count 10 hours.
        tMeasMain(i).PeriodAll = DateDiff(DateInterval.Hour, tMeasMain(i).StartAll, dtStart)
        If tMeasSub(UBound(tMeasSub)).MeasDateTime.Minute = 0 Then _
                tMeasMain(i).PeriodAll = tMeasMain(i).PeriodAll + 1
        ' The partial view starts as the whole span, beginning at StartAll and covering one hour.
        tMeasMain(i).PeriodPart = 1
        tMeasMain(i).UpdateUserName = LoginName

        ' Updates the header row found by the ID held in sDateTime, which is the same record read
        ' back after the insert.
        If Not objDB.MeasMain.UpdateRecord2(tMeasMain(0), sDateTime, "", "", strErrText) Then
            MsgBox(strErrText, MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Function
        End If

        'Patient更新
        strKey = "WHERE ID = " & lblID.Text
        ' Only refreshes the patient's UpdateDateTime. This happens only when exactly one patient
        ' row matches; zero or several rows skip it and the method still returns True.
        If Not objDB.Patient.GetData(strKey, tPatient, intRcdCnt, strErrText) Then
            MsgBox(strErrText, MsgBoxStyle.Critical, rm.GetString("C4"))
            Exit Function
        Else
            If intRcdCnt = 1 Then
                tBackPatient = tPatient(0)
                tBackPatient.UpdateDateTime = Now
                If Not objDB.Patient.UpdateRecord2(tBackPatient, lblID.Text, "", strErrText) Then
                    MsgBox(strErrText, MsgBoxStyle.Critical, rm.GetString("C4"))
                    Exit Function
                End If
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Fills the patient, the lend time and the recorder type, then six start/interval slots from
    ''' tTimeSet. It always returns True. Because tMeasC is ByRef, slots not set here keep whatever
    ''' the caller passed in.
    ''' </summary>
    Private Function SetMeasC(ByRef tMeasC As clsMeasCondition.tMeasCondition) As Boolean
        Dim DType As System.DateTime

        SetMeasC = False

        tMeasC.PatientID = CLng(lblID.Text.Trim)
        tMeasC.LendDateTime = Now
        tMeasC.RecorderType = sAutoMach

        Select Case tMeasC.RecorderType
            ' For these two recorder types, each slot's hour and minute form a fixed time of day.
            ' Interval 0 marks a usable slot and -1 marks a slot whose hour or minute is out of
            ' range.
            Case "UB-511USB", "UA-767PC"
                If ChgTimeSet(tTimeSet.hour1, tTimeSet.min1, DType) = True Then
                    tMeasC.Start1 = DType
                    tMeasC.Interval1 = 0
                Else
                    tMeasC.Interval1 = -1
                End If

                If ChgTimeSet(tTimeSet.hour2, tTimeSet.min2, DType) = True Then
                    tMeasC.Start2 = DType
                    tMeasC.Interval2 = 0
                Else
                    tMeasC.Interval2 = -1
                End If

                If ChgTimeSet(tTimeSet.hour3, tTimeSet.min3, DType) = True Then
                    tMeasC.Start3 = DType
                    tMeasC.Interval3 = 0
                Else
                    tMeasC.Interval3 = -1
                End If

                If ChgTimeSet(tTimeSet.hour4, tTimeSet.min4, DType) = True Then
                    tMeasC.Start4 = DType
                    tMeasC.Interval4 = 0
                Else
                    tMeasC.Interval4 = -1
                End If

                If ChgTimeSet(tTimeSet.hour5, tTimeSet.min5, DType) = True Then
                    tMeasC.Start5 = DType
                    tMeasC.Interval5 = 0
                Else
                    tMeasC.Interval5 = -1
                End If

                If ChgTimeSet(tTimeSet.hour6, tTimeSet.min6, DType) = True Then
                    tMeasC.Start6 = DType
                    tMeasC.Interval6 = 0
                Else
                    tMeasC.Interval6 = -1
                End If
            Case Else
                ' For other recorders the slot starts on the full hour and its min value is used
                ' as the interval. Only the hour is range-checked, since minute 0 always passes,
                ' and an out-of-range hour leaves the slot untouched.
                If ChgTimeSet(tTimeSet.hour1, 0, DType) = True Then
                    tMeasC.Start1 = DType
                    tMeasC.Interval1 = tTimeSet.min1
                End If

                If ChgTimeSet(tTimeSet.hour2, 0, DType) = True Then
                    tMeasC.Start2 = DType
                    tMeasC.Interval2 = tTimeSet.min2
                End If

                If ChgTimeSet(tTimeSet.hour3, 0, DType) = True Then
                    tMeasC.Start3 = DType
                    tMeasC.Interval3 = tTimeSet.min3
                End If

                If ChgTimeSet(tTimeSet.hour4, 0, DType) = True Then
                    tMeasC.Start4 = DType
                    tMeasC.Interval4 = tTimeSet.min4
                End If

                If ChgTimeSet(tTimeSet.hour5, 0, DType) = True Then
                    tMeasC.Start5 = DType
                    tMeasC.Interval5 = tTimeSet.min5
                End If

                If ChgTimeSet(tTimeSet.hour6, 0, DType) = True Then
                    tMeasC.Start6 = DType
                    tMeasC.Interval6 = tTimeSet.min6
                End If

        End Select

        Return True

    End Function

    ''' <summary>
    ''' Returns False and leaves dtRet unchanged when hh is 24 or more or mm is 60 or more.
    ''' Otherwise it builds a time string and converts it, so hh 7 and mm 5 produce 07:05:00.
    ''' </summary>
    Private Function ChgTimeSet(ByVal hh As Integer, ByVal mm As Integer, ByRef dtRet As Date) As Boolean

        ChgTimeSet = False

        If hh >= 24 Or mm >= 60 Then
            Exit Function
        End If

        dtRet = CDate(Format(hh, "00") & ":" & Format(mm, "00") & ":00")

        Return True

    End Function

    Private Sub chkAllData_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAllData.CheckedChanged
        ' Does nothing while bFirst is set. Checking the box lets the grid select several rows,
        ' and unchecking it makes the grid read-only again.
        If bFirst Then Exit Sub
        If chkAllData.Checked Then
            vasRcvData.ActiveSheet.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Else
            vasRcvData.ActiveSheet.OperationMode = FarPoint.Win.Spread.OperationMode.[ReadOnly]
        End If
    End Sub

End Class
