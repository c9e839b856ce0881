' Writes user edits from the measurement and history grids back to the main and sub measurement
' records. The measurement grid handlers take the main record ID from column 11 and the sub-record
' ID from column 12, load one main and one matching sub record, and stamp the main record with the
' login name and current time. They then save either the edited comment or a flipped Exclude flag.
' UpdateMeasMain uses the history row held in nSaveRow to store the row's selection checkbox. Any
' failed step shows a message box and skips the writes after it.
Imports System.Globalization
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Imports EvtaLia.clsMachineValue
Imports ControlDB


#If BIS_HOKUTO Then
Imports FarPoint.Win.Spread.Model
#End If

Partial Public Class frmDspPatient
    Inherits System.Windows.Forms.Form

    Private Structure TypSelectSet
        Dim sMach As String
        Dim sID As String
        Dim nPos As Integer
        Dim sRise As String
        Dim sSleep As String
    End Structure


    ''' <summary>
    ''' Saves the comment typed into column 10 to the sub record, after first stamping the owning
    ''' main record with the user and time.
    ''' </summary>
    Private Sub vasMeas_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles vasMeas.Change

        Dim lCntData As Long
        Dim sComData As String
        Dim objCultureInfo As CultureInfo
        Dim sTmpLang As String
        Dim sMID As String, sId As String
        Dim sComm As String
        ' Builds a culture name from sLang and an optional sArea: "ja" with "JP" gives "ja-JP",
        ' and "ja" with an empty sArea gives "ja".
        sTmpLang = sLang & IIf(sArea <> "", "-" & sArea, "")
        objCultureInfo = New CultureInfo(sTmpLang, True)
        Try
            If e.Column <> 10 Then
                Exit Sub
            End If

            With Me.vasMeas
                sComm = .ActiveSheet.GetText(e.Row, 10)
                sMID = .ActiveSheet.GetText(e.Row, 11)
                sId = .ActiveSheet.GetText(e.Row, 12)
                ' Rows with empty or non-numeric IDs are skipped, and the IDs are then joined
                ' straight into the WHERE clauses below.
                If sMID = "" Or sId = "" Then
                    Exit Sub
                End If
                If Not IsNumeric(sMID) Or Not IsNumeric(sId) Then
                    Exit Sub
                End If
            End With

            Dim measMain() As clsMeasMain.tMeasMain
            If objDB.MeasMain.GetData("WHERE ID = " & sMID, measMain, lCntData, sComData) = False Then
                MsgBox(sComData, MsgBoxStyle.Critical, rm.GetString("C4"))
                Exit Sub
            End If
            ' Any row count other than exactly one, whether none or duplicates, disables tab page
            ' 2 and stops. A later single match enables it again.
            If lCntData <> 1 Then
                Me.tabPatient.TabPages(2).Enabled = False
                MsgBox(rm.GetString("M1031"), MsgBoxStyle.Critical, rm.GetString("C4"))
                Exit Sub
            Else
                Me.tabPatient.TabPages(2).Enabled = True
            End If

            Dim measSub() As clsMeasSub.tMeasSub
            If objDB.MeasSub.GetData("WHERE MeasureID = " & sMID & " AND ID = " & sId & " ORDER BY ID", measSub, lCntData, sComData) = False Then
                MsgBox(sComData, MsgBoxStyle.Critical, rm.GetString("C4"))
                Exit Sub
            End If

            If lCntData <> 1 Then
                MsgBox(rm.GetString("M1031"), MsgBoxStyle.Critical, rm.GetString("C4"))
                Exit Sub
            End If

            ' The main record is written before the sub record. If the sub update then fails, the
            ' new user and time stamp on the main record has already been saved.
            With measMain(0)
                .UpdateUserName = LoginName
                .UpdateDateTime = Now
                If (objDB.MeasMain.UpdateRecord(measMain(0), sMID, CStr(measMain(0).PatientID), CStr(measMain(0).MeasDateTime), sComData) = False) Then
                    MsgBox(sComData, MsgBoxStyle.Critical, rm.GetString("C4"))
                    Exit Sub
                End If
            End With

            With measSub(0)
                .Comment = sComm
                If (objDB.MeasSub.UpdateRecord(measSub(0), sId, sMID, sComData) = False) Then
                    MsgBox(sComData, MsgBoxStyle.Critical, rm.GetString("C4"))
                    Exit Sub
                End If
            End With
        Catch ex As Exception
            MsgBox("frmDspPatient:vasMeas_Change:" & ex.Message, MsgBoxStyle.Exclamation, rm.GetString("C4"))
        End Try

    End Sub

    ''' <summary>
    ''' Handles the button in column 9. Each click reverses the stored Exclude flag of the sub
    ''' record for that row.
    ''' </summary>
    Private Sub vasMeas_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles vasMeas.ButtonClicked

        Dim lCntData As Long
        Dim sComData As String
        Dim sMID As String, sId As String
        Dim sKBN As String
        Try
            If e.Column <> 9 Then
                Exit Sub
            End If

            With Me.vasMeas
                sKBN = .ActiveSheet.GetText(e.Row, 0)
                sMID = .ActiveSheet.GetText(e.Row, 11)
                sId = .ActiveSheet.GetText(e.Row, 12)
                ' An empty column 0 ends the handler here. Empty ID cells are caught by the
                ' IsNumeric test instead, because an empty string is not numeric.
                If sKBN = "" Then
                    Exit Sub
                End If
                If Not IsNumeric(sMID) Or Not IsNumeric(sId) Then
                    Exit Sub
                End If
            End With

            Dim measMain() As clsMeasMain.tMeasMain
            If objDB.MeasMain.GetData("WHERE ID = " & sMID, measMain, lCntData, sComData) = False Then
                MsgBox(sComData, MsgBoxStyle.Critical, rm.GetString("C4"))
                Exit Sub
            End If
            If lCntData <> 1 Then
                Me.tabPatient.TabPages(2).Enabled = False
                MsgBox(rm.GetString("M1031"), MsgBoxStyle.Critical, rm.GetString("C4"))
                Exit Sub
            Else
                Me.tabPatient.TabPages(2).Enabled = True
            End If

            Dim measSub() As clsMeasSub.tMeasSub
            If objDB.MeasSub.GetData("WHERE MeasureID = " & sMID & " AND ID = " & sId & " ORDER BY ID", measSub, lCntData, sComData) = False Then
                MsgBox(sComData, MsgBoxStyle.Critical, rm.GetString("C4"))
                Exit Sub
            End If

            If lCntData <> 1 Then
                MsgBox(rm.GetString("M1031"), MsgBoxStyle.Critical, rm.GetString("C4"))
                Exit Sub
            End If

            With measMain(0)
                .UpdateUserName = LoginName
                .UpdateDateTime = Now
                If (objDB.MeasMain.UpdateRecord(measMain(0), sMID, CStr(measMain(0).PatientID), CStr(measMain(0).MeasDateTime), sComData) = False) Then
                    MsgBox(sComData, MsgBoxStyle.Critical, rm.GetString("C4"))
                    Exit Sub
                End If
            End With

            With measSub(0)
                ' Flips the value read from the database rather than taking it from the grid, so a
                ' stored False becomes True and the next click turns it back to False.
                .Exclude = Not .Exclude
                If (objDB.MeasSub.UpdateRecord(measSub(0), sId, sMID, sComData) = False) Then
                    MsgBox(sComData, MsgBoxStyle.Critical, rm.GetString("C4"))
                    Exit Sub
                End If
            End With
        Catch ex As Exception
            MsgBox("frmDspPatient:vasMeas_ButtonClicked:" & ex.Message, MsgBoxStyle.Exclamation, rm.GetString("C4"))
        End Try

    End Sub

    ''' <summary>
    ''' Saves the selection checkbox of the history row held in nSaveRow to its main record. Returns
    ''' True only after the update succeeds. If nSaveRow is -1, no row is held, and the function
    ''' returns False without touching the database.
    ''' </summary>
    Private Function UpdateMeasMain() As Boolean

        Dim lCntData As Long
        Dim sComData As String
        Dim sID As String
        Dim bSelect As Boolean
        Dim measData() As clsMeasMain.tMeasMain
        Dim bRetValue As Boolean
        bRetValue = False

        If nSaveRow = -1 Then
            Return False
        End If

        With Me.vasHistory
            sID = .ActiveSheet.GetText(nSaveRow, 6)
            If sID.Trim = "" Then
                Return False
            End If

            ' Column 4 holds the checkbox. Its value is copied into tDataMeasOne(0) before the ID
            ' is checked, so the in-memory flag changes even when the function later returns
            ' False.
            bSelect = .ActiveSheet.GetValue(nSaveRow, 4)
            Me.tDataMeasOne(0).DataSelected = bSelect
            If Not IsNumeric(sID) Then
                Return False
            End If
            If objDB.MeasMain.GetData("WHERE ID = " & sID, measData, lCntData, sComData) = False Then
                MsgBox(sComData, MsgBoxStyle.Critical, rm.GetString("C4"))
                Return False
            End If
            ' Only zero rows disables the tab. If the query returns more than one row, the first
            ' one is updated.
            If lCntData = 0 Then
                Me.tabPatient.TabPages(2).Enabled = False
                Return False
            End If
            Me.tabPatient.TabPages(2).Enabled = True
            measData(0).DataSelected = bSelect
            measData(0).UpdateUserName = LoginName
            measData(0).UpdateDateTime = Now

            ' Uses UpdateRecord2 with the ID alone and empty strings for the other two key
            ' arguments, whereas the grid handlers pass PatientID and MeasDateTime to
            ' UpdateRecord.
            If (objDB.MeasMain.UpdateRecord2(measData(0), sID, "", "", sComData) = False) Then
                MsgBox(sComData, MsgBoxStyle.Critical, rm.GetString("C4"))
                Return False
            End If
        End With

        Return True

    End Function

End Class
