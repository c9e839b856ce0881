' Reads and writes rows of the MeasSub table over an OleDb connection that the caller supplies
' through sqlCn. There are two ways to read. CreateRecordSet opens a forward-only reader kept in
' sqlDr; Read then advances it, the read-only properties return columns of the current row, and
' CloseReader ends it. GetData instead copies every matching row into a tMeasSub array at once.
' Writes go through parameterised INSERT and UPDATE commands, a DataSet edit (UpdateRecord2), a
' batch append (PutData) or a DELETE, and each insert or update recomputes the Sys, Map and DP
' columns from Pp, Dia and Pul. Each Function catches exceptions from its database calls, copies
' the message into sErr, logs it through WriteLogFile and returns False.
Imports System.Data.oledb
Imports System.Math

Public Class clsMeasSub

    ''' <summary>
    ''' Used unchanged by the reader and by the adapters. CreateRecordSet and GetData append the
    ''' caller's condition after a space, while UpdateRecord2 appends a clause that starts with its
    ''' own space.
    ''' </summary>
    Private Const SelectSQL As String = "SELECT * FROM MeasSub"
    Private Const DeleteSQL As String = "DELETE FROM MeasSub"
    ''' <summary>
    ''' Lists 25 columns and stops at the opening bracket, so InsertRecord must append exactly 25
    ''' placeholders plus the closing bracket. ID, CreateDateTime and UpdateDateTime are not in the
    ''' list, so an insert leaves them to the table.
    ''' </summary>
    Private Const InsertSQL As String = "INSERT INTO MeasSub " & _
                        "(MeasureID,MeasDateTime,Exclude,Sleep,Manual,DataID,Comment,KorO," & _
                        "KPp,KDia,KPul," & _
                        "KSys,Kmap,KDP,KError,Kecode," & _
                        "Opp,ODia,OPul,Osys,Omap,ODP,OError,Oecode," & _
                        "KODataID)" & _
                        " VALUES ("

    Private Const UpdateSQL As String = "UPDATE MeasSub SET "
    ''' <summary>
    ''' Names the DataTable inside each DataSet; Fill, the Tables lookup and Update must all use
    ''' this same name so they refer to one table.
    ''' </summary>
    Private Const TBL_NAME = "MeasSub"

    ''' <summary>
    ''' One MeasSub row in memory, with K-prefixed and O-prefixed fields forming two parallel sets
    ''' of the same readings. Sys, Map and DP held here are ignored on write, because every insert
    ''' and update path recomputes them. ID and CreateDateTime are only filled by GetData.
    ''' </summary>
    Public Structure tMeasSub
        Dim ID As Long
        Dim MeasureID As Long
        Dim MeasDateTime As Date
        Dim Exclude As Boolean
        Dim Sleep As Boolean    'JIS ver3
        Dim Manual As Boolean   'JIS ver3
        Dim DataID As String
        Dim Comment As String
        Dim KorO As Integer 'JIS ver2 / true=ONLINE,false=OFF-LINE
        Dim KPp As Integer
        Dim KDia As Integer
        Dim KPul As Integer
        Dim KSys As Integer
        Dim KMap As Integer
        Dim KDP As Single
        Dim KError As String
        Dim KEcode As Integer
        Dim OPp As Integer
        Dim ODia As Integer
        Dim OPul As Integer
        Dim OSys As Integer
        Dim OMap As Integer
        Dim ODP As Single
        Dim OError As String
        Dim OEcode As Integer
        Dim KODataID As Long
        Dim CreateDateTime As Date
        Dim UpdateDateTime As Date
    End Structure

    ''' <summary>
    ''' Starts as an empty connection and is replaced through sqlCn; every command and adapter in
    ''' the class runs on it.
    ''' </summary>
    Private sqlConn As New OleDbConnection
    ''' <summary>
    ''' The single reader shared by CreateRecordSet, Read, CloseReader and the column properties. It
    ''' stays Nothing until CreateRecordSet succeeds, so those members need that call first.
    ''' </summary>
    Private sqlDr As OleDbDataReader

    ''' <summary>
    ''' レコードセットの生成
    ''' </summary>
    ''' <param name="sCondition"></param>
    ''' <param name="sErr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CreateRecordSet(Optional ByVal sCondition As String = "", Optional ByRef sErr As String = "") As Boolean

        Dim sqlComm As OleDbCommand

        Try
            'レコードセットの生成
            sqlComm = New OleDbCommand(SelectSQL & " " & sCondition, sqlConn)
            ' sCondition is spliced into the SQL verbatim, so it must be a complete clause such as
            ' WHERE or ORDER BY; an empty string selects every row. ExecuteReader needs sqlConn
            ' already open. Calling this again before CloseReader replaces sqlDr without closing
            ' the earlier reader.
            sqlDr = sqlComm.ExecuteReader
        Catch oExcept As Exception
            sErr = oExcept.Message
            WriteLogFile("Err:MeasSub:CreateRecordSet:" & oExcept.Message)
            Return False
        Finally
            If Not IsNothing(sqlComm) Then
                sqlComm.Dispose()
            End If
        End Try
        Return True

    End Function

    ''' <summary>
    ''' レコードセットの解放
    ''' </summary>
    ''' <param name="sErr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CloseReader(Optional ByRef sErr As String = "") As Boolean

        Try
            ' Throws, and so returns False, when CreateRecordSet never assigned a reader. After a
            ' successful close, HasRows reports False.
            sqlDr.Close()
        Catch oExcept As Exception
            sErr = oExcept.Message
            WriteLogFile("Err:MeasSub:CloseReader:" & oExcept.Message)
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' 次のレコードを読み出し
    ''' </summary>
    ''' <param name="sErr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Read(Optional ByRef sErr As String = "") As Boolean

        Try
            ' Returns False both at the end of the rows and on error. Only the error case fills
            ' sErr, so a caller that must tell them apart has to check it.
            Read = sqlDr.Read
        Catch oExcept As Exception
            sErr = oExcept.Message
            WriteLogFile("Err:MeasSub:Read:" + oExcept.Message)
            Read = False
        End Try

    End Function

    ''' <summary>
    ''' レコードの挿入
    ''' </summary>
    ''' <param name="tData"></param>
    ''' <param name="sErr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function InsertRecord(ByVal tData As tMeasSub, Optional ByRef sErr As String = "") As Boolean

        Dim sqlComm As OleDbCommand

        ' tData is a ByVal copy of the caller's structure, so the derived values computed below
        ' reach the database but are not handed back to the caller.
        Try
            'JIS ver3 ↓
            With tData

                'JISver2 追加項目'データ処理部
                .KSys = .KPp + .KDia 'JIS ver2
                ' Sys is Pp plus Dia, and Map is Dia plus a third of Pp, truncated toward zero by
                ' Fix. For example, Pp 40 and Dia 80 give Sys 120 and Map Fix(80 + 13.33) = 93.
                .KMap = Fix(.KDia + .KPp / 3#) 'JIS ver2
                ' DP truncates (Pp + Dia) × Pul / 100 to a whole number and then divides by ten,
                ' which keeps one decimal place. For example, Pp 40, Dia 80 and Pul 72 give 120 ×
                ' 72 / 100 = 86.4, Fix gives 86, and KDP is 8.6.
                .KDP = Fix((.KPp + .KDia) * .KPul / 100#) / 10# 'JIS ver2 0.0で表示される
                'JIS ver2 追加項目
                .OSys = .OPp + .ODia 'JIS ver2
                ' The O set uses the same three formulas as the K set, applied to OPp, ODia and
                ' OPul.
                .OMap = Fix(.ODia + .OPp / 3#) 'JIS ver2
                .ODP = Fix((.OPp + .ODia) * .OPul / 100#) / 10# 'JIS ver2 0.0で表示される

                ' Twenty-five placeholders, grouped the same way as the column list in InsertSQL.
                Dim sqlString As String = InsertSQL & _
                    "?,?,?,?,?,?,?,?," & _
                    "?,?,?," & _
                    "?,?,?,?,?," & _
                    "?,?,?,?,?,?,?,?," & _
                    "?"

                sqlString += ");"
                'レコードの挿入
                sqlComm = New OleDbCommand(sqlString, sqlConn)
                ' OleDb binds ? placeholders by position, not by these names, so the order of the
                ' Add calls must match the column order in InsertSQL exactly.
                sqlComm.Parameters.Add("@MeasureID", .MeasureID)
                sqlComm.Parameters.Add("@MeasDateTime", .MeasDateTime)
                sqlComm.Parameters.Add("@Exclude", .Exclude)
                sqlComm.Parameters.Add("@Sleep", .Sleep)
                sqlComm.Parameters.Add("@Manual", .Manual)
                ' Concatenating with an empty string turns a Nothing string field into an empty
                ' string, so the parameter carries a value rather than Nothing.
                sqlComm.Parameters.Add("@DataID", "" & .DataID)
                sqlComm.Parameters.Add("@Comment", "" & .Comment)
                sqlComm.Parameters.Add("@KorO", .KorO)
                sqlComm.Parameters.Add("@KPp", .KPp)
                sqlComm.Parameters.Add("@KDia", .KDia)
                sqlComm.Parameters.Add("@KPul", .KPul)
                sqlComm.Parameters.Add("@KSys", .KSys)
                sqlComm.Parameters.Add("@KMap", .KMap)
                sqlComm.Parameters.Add("@KDP", .KDP)
                sqlComm.Parameters.Add("@KError", "" & .KError)
                sqlComm.Parameters.Add("@KEcode", .KEcode)
                sqlComm.Parameters.Add("@OPp", .OPp)
                sqlComm.Parameters.Add("@ODia", .ODia)
                sqlComm.Parameters.Add("@OPul", .OPul)
                sqlComm.Parameters.Add("@OSys", .OSys)
                sqlComm.Parameters.Add("@OMap", .OMap)
                sqlComm.Parameters.Add("@ODP", .ODP)
                sqlComm.Parameters.Add("@OError", "" & .OError)
                sqlComm.Parameters.Add("@OEcode", .OEcode)
                sqlComm.Parameters.Add("@KODataID", .KODataID)
                ' ExecuteNonQuery runs on sqlConn, which must already be open.
                sqlComm.ExecuteNonQuery()

            End With
            'JIS ver3 ↑
        Catch oExcept As Exception
            sErr = oExcept.Message
            WriteLogFile("Err:MeasSub:InsertRecord:" & oExcept.Message)
            Return False
        Finally
            If Not IsNothing(sqlComm) Then
                sqlComm.Dispose()
            End If
        End Try
        Return True

    End Function

    ''' <summary>
    ''' レコードの削除
    ''' </summary>
    ''' <param name="sMeasureID"></param>
    ''' <param name="sErr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DeleteRecord(Optional ByVal sMeasureID As String = "", _
        Optional ByRef sErr As String = "") As Boolean

        Dim sqlComm As OleDbCommand
        Dim sWhere As String

        Try
            ' An empty, blank or omitted sMeasureID leaves sWhere empty. The statement built below
            ' then has no WHERE clause and removes every row of MeasSub.
            If sMeasureID <> Nothing AndAlso sMeasureID.Trim <> Nothing Then
                ' Long.Parse followed by CStr means only a re-formatted number reaches the SQL
                ' text; for example " 12 " becomes MeasureID = 12. Non-numeric input throws
                ' FormatException, and the method returns False.
                sWhere &= IIf(sWhere = "", "", " AND ") & "MeasureID = " & CStr(Long.Parse(sMeasureID.Trim))
            End If

            'SQL文字列の生成
            Dim sSql As String = DeleteSQL & _
                IIf(sWhere = "", "", " WHERE " & sWhere)

            'レコードの削除
            sqlComm = New OleDbCommand(sSql, sqlConn)
            sqlComm.ExecuteNonQuery()

        Catch oExcept As Exception
            sErr = oExcept.Message
            WriteLogFile("Err:MeasSub:DeleteRecord:" + oExcept.Message)
            Return False
        Finally
            If Not IsNothing(sqlComm) Then
                sqlComm.Dispose()
            End If
        End Try
        Return True

    End Function

    ''' <summary>
    ''' レコードの更新
    ''' </summary>
    ''' <param name="tData"></param>
    ''' <param name="sID"></param>
    ''' <param name="sMeasureID"></param>
    ''' <param name="sErr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function UpdateRecord(ByVal tData As tMeasSub, Optional ByVal sID As String = "", _
                                Optional ByVal sMeasureID As String = "", Optional ByRef sErr As String = "") As Boolean

        Dim sqlComm As OleDbCommand
        Dim sWhere As String

        'JISver2 追加項目'データ処理部
        tData.KSys = tData.KPp + tData.KDia 'JIS ver2
        ' Same derived values as InsertRecord. The changes stay in this ByVal copy of tData.
        tData.KMap = Fix(tData.KDia + tData.KPp / 3#) 'JIS ver2
        tData.KDP = Fix((tData.KPp + tData.KDia) * tData.KPul / 100#) / 10# 'JIS ver2 0.0で表示される
        'JIS ver2 追加項目
        tData.OSys = tData.OPp + tData.ODia 'JIS ver2
        tData.OMap = Fix(tData.ODia + tData.OPp / 3#) 'JIS ver2
        tData.ODP = Fix((tData.OPp + tData.ODia) * tData.OPul / 100#) / 10# 'JIS ver2 0.0で表示される

        ' 26 placeholders: the 25 insert columns plus UpdateDateTime. ID and CreateDateTime are
        ' never changed by this method.
        Dim sSql As String = UpdateSQL & _
            "MeasureID = ?, " & _
            "MeasDateTime = ?, " & _
            "Exclude = ?, " & _
            "Sleep = ?, " & _
            "Manual = ?, " & _
            "DataID = ?, " & _
            "Comment = ?, " & _
            "KorO = ?, " & _
            "KPp = ?, " & _
            "KDia = ?, " & _
            "KPul = ?, " & _
            "KSys = ?, " & _
            "KMap = ?, " & _
            "KDP = ?, " & _
            "KError = ?, " & _
            "KEcode = ?, " & _
            "OPp = ?, " & _
            "ODia = ?, " & _
            "OPul = ?, " & _
            "OSys = ?, " & _
            "OMap = ?, " & _
            "ODP = ?, " & _
            "OError = ?, " & _
            "OEcode = ?, " & _
            "KODataID = ?, " & _
            "UpdateDateTime = ?"
        '----------------------------------------------------
        If Mid(sSql, sSql.Length, 1) = "," Then
            Mid(sSql, sSql.Length, 1) = " "
        End If

        Try
        'キー項目の設定
        If sID <> Nothing AndAlso sID.Trim <> Nothing Then
            ' When both keys are given they are joined with AND; sID "5" and sMeasureID "12" give
            ' WHERE ID = 5 AND MeasureID = 12. Each key goes through Long.Parse, so non-numeric
            ' text throws and the method returns False.
            sWhere &= "ID = " & CStr(Long.Parse(sID.Trim))
        End If
        If sMeasureID <> Nothing AndAlso sMeasureID.Trim <> Nothing Then
            sWhere &= IIf(sWhere = "", "", " AND ") & "MeasureID = " & CStr(Long.Parse(sMeasureID.Trim))
        End If

        If Mid(sWhere, sWhere.Length, 1) = "," Then
            Mid(sWhere, sWhere.Length, 1) = " "
        End If
        sSql &= IIf(sWhere = "", "", " WHERE " & sWhere)

            'レコードの更新
            sqlComm = New OleDbCommand(sSql, sqlConn)
            ' Positional binding again: these 26 Add calls must keep the order of the SET list,
            ' with UpdateDateTime last. The keys are in the WHERE text, not in parameters.
            sqlComm.Parameters.Add("@MeasureID", tData.MeasureID)
            sqlComm.Parameters.Add("@MeasDateTime", tData.MeasDateTime)
            sqlComm.Parameters.Add("@Exclude", tData.Exclude)
            sqlComm.Parameters.Add("@Sleep", tData.Sleep)
            sqlComm.Parameters.Add("@Manual", tData.Manual)
            sqlComm.Parameters.Add("@DataID", "" & tData.DataID)
            sqlComm.Parameters.Add("@Comment", "" & tData.Comment)
            sqlComm.Parameters.Add("@KorO", tData.KorO)
            sqlComm.Parameters.Add("@KPp", tData.KPp)
            sqlComm.Parameters.Add("@KDia", tData.KDia)
            sqlComm.Parameters.Add("@KPul", tData.KPul)
            sqlComm.Parameters.Add("@KSys", tData.KSys)
            sqlComm.Parameters.Add("@KMap", tData.KMap)
            sqlComm.Parameters.Add("@KDP", tData.KDP)
            sqlComm.Parameters.Add("@KError", "" & tData.KError)
            sqlComm.Parameters.Add("@KEcode", tData.KEcode)
            sqlComm.Parameters.Add("@OPp", tData.OPp)
            sqlComm.Parameters.Add("@ODia", tData.ODia)
            sqlComm.Parameters.Add("@OPul", tData.OPul)
            sqlComm.Parameters.Add("@OSys", tData.OSys)
            sqlComm.Parameters.Add("@OMap", tData.OMap)
            sqlComm.Parameters.Add("@ODP", tData.ODP)
            sqlComm.Parameters.Add("@OError", "" & tData.OError)
            sqlComm.Parameters.Add("@OEcode", tData.OEcode)
            sqlComm.Parameters.Add("@KODataID", tData.KODataID)
            ' The timestamp comes from the local clock at the moment of the call, not from
            ' tData.UpdateDateTime.
            sqlComm.Parameters.Add("@UpdateDateTime", Now)
            sqlComm.ExecuteNonQuery()
        Catch oExcept As Exception
            sErr = oExcept.Message
            WriteLogFile("Err:MeasSub:UpdateRecord:" + oExcept.Message)
            Return False
        Finally
            If Not IsNothing(sqlComm) Then
                sqlComm.Dispose()
            End If
        End Try
        Return True

    End Function

    ''' <summary>
    ''' レコードセットを使用したレコードの更新（主に日付も更新する場合')
    ''' </summary>
    ''' <param name="tData"></param>
    ''' <param name="sID"></param>
    ''' <param name="sMeasureID"></param>
    ''' <param name="sErr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function UpdateRecord2(ByVal tData As tMeasSub, Optional ByVal sID As String = "", _
                                Optional ByVal sMeasureID As String = "", Optional ByRef sErr As String = "") As Boolean

        Dim sCondition As String
        Dim sWhere As String

        'データセットの生成
        Dim sqlDs As New DataSet
        Try
            'キー項目の設定
            If sID <> Nothing AndAlso sID.Trim <> Nothing Then
                ' Keys are built exactly as in UpdateRecord and choose which rows are loaded and
                ' edited.
                sWhere &= "ID = " & CStr(Long.Parse(sID.Trim))
            End If
            If sMeasureID <> Nothing AndAlso sMeasureID.Trim <> Nothing Then
                sWhere &= IIf(sWhere = "", "", " AND ") & "MeasureID = " & CStr(Long.Parse(sMeasureID.Trim))
            End If

            If Mid(sWhere, sWhere.Length, 1) = "," Then
                Mid(sWhere, sWhere.Length, 1) = " "
            End If
            ' sWhere is prefixed with " WHERE ", so sCondition can follow SelectSQL directly
            ' without another space.
            sCondition &= IIf(sWhere = "", "", " WHERE " & sWhere)

            ' The adapter loads only the matching rows into the DataSet, and Update later touches
            ' only those rows.
            Dim sqlDa As New OleDbDataAdapter(SelectSQL & sCondition, sqlConn)
            sqlDa.Fill(sqlDs, TBL_NAME)
            ' The command builder attaches itself to the adapter and generates the UPDATE
            ' statement from the SELECT when Update runs, so it must exist before sqlDa.Update. To
            ' build that command it needs the selected columns to include the table's key.
            Dim sqlCb As New OleDbCommandBuilder(sqlDa)

            'データセットの更新
            For Each sqlDr As DataRow In sqlDs.Tables(TBL_NAME).Rows
                ' The loop variable hides the class field sqlDr, so an open reader is not
                ' affected. Every selected row receives the same values, including MeasureID, so a
                ' condition that matches several rows leaves them equal apart from ID and
                ' CreateDateTime.
                With sqlDr
                    .BeginEdit()
                    'JISver2 追加項目'データ処理部
                    ' KSys, KMap, KDP, OSys, OMap, ODP.を追加 
                    .Item("MeasureID") = tData.MeasureID
                    .Item("MeasDateTime") = tData.MeasDateTime
                    .Item("Exclude") = tData.Exclude
                    .Item("Sleep") = tData.Sleep
                    .Item("Manual") = tData.Manual
                    .Item("DataID") = tData.DataID
                    .Item("Comment") = tData.Comment
                    .Item("KorO") = tData.KorO
                    .Item("KPp") = tData.KPp
                    .Item("KDia") = tData.KDia
                    .Item("KPul") = tData.KPul
                    ' Sys, Map and DP are computed here from tData's Pp, Dia and Pul with the
                    ' InsertRecord formulas, not copied from its own Sys, Map and DP fields.
                    .Item("KSys") = tData.KPp + tData.KDia 'JIS ver2
                    .Item("KMap") = Fix(tData.KDia + tData.KPp / 3#) 'JIS ver2
                    .Item("KDP") = Fix((tData.KPp + tData.KDia) * tData.KPul / 100#) / 10# 'JIS ver2 0.0で表示される
                    .Item("KError") = tData.KError
                    .Item("KEcode") = tData.KEcode
                    .Item("OPp") = tData.OPp
                    .Item("ODia") = tData.ODia
                    .Item("OPul") = tData.OPul
                    .Item("OSys") = tData.OPp + tData.ODia 'JIS ver2
                    .Item("OMap") = Fix(tData.ODia + tData.OPp / 3#) 'JIS ver2
                    .Item("ODP") = Fix((tData.OPp + tData.ODia) * tData.OPul / 100#) / 10# 'JIS ver2 0.0で表示される
                    .Item("OError") = tData.OError
                    .Item("OEcode") = tData.OEcode
                    .Item("KODataID") = tData.KODataID
                    ' Now is evaluated once per row, so rows edited in one call can differ
                    ' slightly in UpdateDateTime.
                    .Item("UpdateDateTime") = Now
                    .EndEdit()
                End With
            Next
            ' Sends an UPDATE for each modified row. If no row matched, nothing is sent and the
            ' method still returns True.
            sqlDa.Update(sqlDs, TBL_NAME)

        Catch oExcept As Exception
            sErr = oExcept.Message
            WriteLogFile("Err:MeasSub:UpdateRecord2:" + oExcept.Message)
            Return False
        Finally
            sqlDs.Dispose()
        End Try
        Return True

    End Function

    ''' <summary>
    ''' レコードセットからデータを取得
    ''' </summary>
    ''' <param name="sCondition"></param>
    ''' <param name="tData"></param>
    ''' <param name="lnCnt"></param>
    ''' <param name="sErr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetData(ByVal sCondition As String, ByRef tData() As tMeasSub, ByRef lnCnt As Long, _
                            Optional ByRef sErr As String = "") As Boolean

        'データセットの生成
        Dim sqlDs As New DataSet
        ' Counts the rows copied and is handed back through lnCnt.
        Dim i As Integer

        Try
            ' sCondition is appended after a space, as in CreateRecordSet, and must be a complete
            ' clause or empty.
            Dim sqlDa As New OleDbDataAdapter(SelectSQL & " " & sCondition, sqlConn)
            sqlDa.Fill(sqlDs, TBL_NAME)
            Dim sqlCb As New OleDbCommandBuilder(sqlDa)

            'データセットをクラス変数にコピー
            For Each sqlDr As DataRow In sqlDs.Tables(TBL_NAME).Rows
                ' ReDim Preserve grows the caller's array by one element per row and keeps earlier
                ' entries. With no matching rows the array is left as passed and lnCnt becomes 0.
                ReDim Preserve tData(i)
                With sqlDr
                    ' Each column is turned into text first and then converted to the field's
                    ' type. A NULL in a text column becomes an empty string, but a NULL in a
                    ' numeric, date or Boolean column cannot be converted and throws, which ends
                    ' the copy. Dates and Booleans round-trip through their text form under the
                    ' current culture.
                    tData(i).ID = "" & .Item("ID")
                    tData(i).MeasureID = "" & .Item("MeasureID")
                    tData(i).MeasDateTime = "" & .Item("MeasDateTime")
                    tData(i).Exclude = "" & .Item("Exclude")
                    tData(i).Sleep = "" & .Item("Sleep")
                    tData(i).Manual = "" & .Item("Manual")
                    tData(i).DataID = "" & .Item("DataID")
                    tData(i).Comment = "" & .Item("Comment")
                    tData(i).KorO = "" & .Item("KorO")
                    'JISver2 追加項目'データ処理部
                    tData(i).KPp = "" & .Item("KPp")
                    tData(i).KDia = "" & .Item("KDia")
                    tData(i).KPul = "" & .Item("KPul")
                    tData(i).KSys = "" & .Item("KSys") 'JIS ver2
                    tData(i).KMap = "" & .Item("KMap") 'JIS ver2
                    tData(i).KDP = "" & .Item("KDP") 'JIS ver2 0.0で表示される
                    'JIS ver2 追加項目'データ処理部
                    tData(i).KError = "" & .Item("KError")
                    tData(i).KEcode = "" & .Item("KEcode")
                    tData(i).OPp = "" & .Item("OPp")
                    tData(i).ODia = "" & .Item("ODia")
                    tData(i).OPul = "" & .Item("OPul")
                    tData(i).OSys = "" & .Item("OSys") 'JIS ver2
                    tData(i).OMap = "" & .Item("OMap") 'JIS ver2
                    tData(i).ODP = "" & .Item("ODP") 'JIS ver2 0.0で表示される
                    'JIS ver2 追加項目'データ処理部
                    tData(i).OError = "" & .Item("OError")
                    tData(i).OEcode = "" & .Item("OEcode")
                    tData(i).KODataID = "" & .Item("KODataID")
                    tData(i).CreateDateTime = "" & .Item("CreateDateTime")
                    tData(i).UpdateDateTime = "" & .Item("UpdateDateTime")
                    ' i advances only after every field of the row has converted. After a failed
                    ' conversion, lnCnt counts only complete rows, while the array may already
                    ' hold one partly filled element beyond them.
                    i += 1
                End With
            Next

        Catch oExcept As Exception
            sErr = oExcept.Message
            WriteLogFile("Err:MeasSub:GetData:" + oExcept.Message)
            Return False
        Finally
            sqlDs.Dispose()
            ' Assigned in Finally so lnCnt is reported on failure as well as on success.
            lnCnt = i
        End Try
        Return True

    End Function

    ''' <summary>
    ''' まとめてレコードセットに登録（上書き）
    ''' </summary>
    ''' <param name="tData"></param>
    ''' <param name="sErr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function PutData(ByRef tData() As tMeasSub, Optional ByRef sErr As String = "") As Boolean

        Dim sqlCb As OleDbCommandBuilder
        Dim sqlDr As DataRow
        Dim sqlDs As New DataSet
        Dim sqlDt As New DataTable
        ' Captured once before the loop, so every row of the batch gets the same CreateDateTime
        ' and UpdateDateTime.
        Dim CurrentTime As Date = Now
        Dim j As Long
        Try
            ' Fill uses the unfiltered SELECT, which loads every existing row and gives the
            ' DataTable the column schema that NewRow needs. The loaded rows stay unchanged and
            ' are not written back.
            Dim sqlDa As New OleDbDataAdapter(SelectSQL, sqlConn)
            sqlDa.Fill(sqlDs, TBL_NAME)
            sqlDt = sqlDs.Tables(TBL_NAME)

            'データの設定
            For j = LBound(tData) To UBound(tData)
                Dim i As Integer
                ' The Long loop counter is narrowed to Integer for array indexing. A Nothing array
                ' makes LBound throw, and the method returns False.
                i = CType(j, Integer)
                ' NewRow only creates a row with the table's schema; it is queued for insert once
                ' Rows.Add runs below. ID is not set, so its value is left to the table.
                sqlDr = sqlDt.NewRow

                sqlDr.Item("MeasureID") = tData(i).MeasureID
                sqlDr.Item("MeasDateTime") = tData(i).MeasDateTime
                sqlDr.Item("Exclude") = tData(i).Exclude
                sqlDr.Item("Sleep") = tData(i).Sleep
                sqlDr.Item("Manual") = tData(i).Manual
                sqlDr.Item("DataID") = tData(i).DataID
                sqlDr.Item("Comment") = tData(i).Comment
                sqlDr.Item("KorO") = tData(i).KorO
                'JISver2 追加項目'データ処理部
                sqlDr.Item("KPp") = tData(i).KPp
                sqlDr.Item("KDia") = tData(i).KDia
                sqlDr.Item("KPul") = tData(i).KPul
                ' Sys, Map and DP are recomputed from each element with the InsertRecord formulas.
                sqlDr.Item("KSys") = tData(i).KPp + tData(i).KDia 'JIS ver2
                sqlDr.Item("KMap") = Fix(tData(i).KDia + tData(i).KPp / 3#) 'JIS ver2
                sqlDr.Item("KDP") = Fix((tData(i).KPp + tData(i).KDia) * tData(i).KPul / 100#) / 10# 'JIS ver2 0.0で表示される
                sqlDr.Item("KError") = tData(i).KError
                sqlDr.Item("KEcode") = tData(i).KEcode
                sqlDr.Item("OPp") = tData(i).OPp
                sqlDr.Item("ODia") = tData(i).ODia
                sqlDr.Item("OPul") = tData(i).OPul
                sqlDr.Item("OSys") = tData(i).OPp + tData(i).ODia 'JIS ver2
                sqlDr.Item("OMap") = Fix(tData(i).ODia + tData(i).OPp / 3#) 'JIS ver2
                sqlDr.Item("ODP") = Fix((tData(i).OPp + tData(i).ODia) * tData(i).OPul / 100#) / 10# 'JIS ver2 0.0で表示される
                sqlDr.Item("OError") = tData(i).OError
                sqlDr.Item("OEcode") = tData(i).OEcode
                sqlDr.Item("KODataID") = tData(i).KODataID
                sqlDr.Item("CreateDateTime") = CurrentTime
                sqlDr.Item("UpdateDateTime") = CurrentTime
                sqlDt.Rows.Add(sqlDr)
            Next

            'データの更新
            sqlCb = New OleDbCommandBuilder(sqlDa)
            ' Update stops at the first row that fails, and the method then returns False.
            sqlDa.Update(sqlDs, TBL_NAME)

        Catch oExcept As Exception
            sErr = oExcept.Message
            WriteLogFile("Err:MeasSub:PutData:" + oExcept.Message)
            Return False
        Finally
            sqlDs.Dispose()
        End Try
        Return True

    End Function

    ''' <summary>
    ''' レコード数
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property FieldCount() As Integer
        Get
            ' Returns the number of columns in each row of the open reader, not a count of
            ' records.
            FieldCount = sqlDr.FieldCount
        End Get
    End Property

    ''' <summary>
    ''' レコードセットが空かを返す
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property HasRows() As Boolean
        Get
            Dim bRd As Boolean
            ' A closed reader yields False without calling HasRows on it. sqlDr must still have
            ' been set by CreateRecordSet, or IsClosed itself throws. When open, the answer says
            ' whether the query returned any row at all, however far Read has advanced.
            If sqlDr.IsClosed Then
                bRd = False
            Else
                bRd = sqlDr.HasRows
            End If
            Return bRd
        End Get
    End Property

    ''' <summary>
    ''' ID項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ID() As Long
        Get
            ' Like every column property below, this reads the current row, so it needs
            ' CreateRecordSet and a Read that returned True. The value is made into text and
            ' converted to the property type; a NULL in a non-text column throws, and because
            ' getters have no Try, the exception reaches the caller.
            ID = "" & sqlDr.Item("ID")
        End Get
    End Property

    ''' <summary>
    ''' MeasureID項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property MeasureID() As Long
        Get
            MeasureID = "" & sqlDr.Item("MeasureID")
        End Get
    End Property

    ''' <summary>
    ''' MeasDateTime項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property MeasDateTime() As Date
        Get
            MeasDateTime = "" & sqlDr.Item("MeasDateTime")
        End Get
    End Property

    ''' <summary>
    ''' Exclude項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Exclude() As Boolean
        Get
            Exclude = "" & sqlDr.Item("Exclude")
        End Get
    End Property

    ''' <summary>
    ''' JIS ver2'Sleep項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Sleep() As Boolean
        Get
            Sleep = "" & sqlDr.Item("Sleep")
        End Get
    End Property
    ''' <summary>
    ''' JIS ver2'Manual項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Manual() As Boolean
        Get
            Manual = "" & sqlDr.Item("Manual")
        End Get
    End Property

    ''' <summary>
    ''' DataID項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property DataID() As String
        Get
            DataID = "" & sqlDr.Item("DataID")
        End Get
    End Property

    ''' <summary>
    ''' Comment項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Comment() As String
        Get
            Comment = "" & sqlDr.Item("Comment")
        End Get
    End Property

    ''' <summary>
    ''' KorO項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property KorO() As Integer
        Get
            KorO = "" & sqlDr.Item("KorO")
        End Get
    End Property

    ''' <summary>
    ''' JIS ver2 KPp項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property KPp() As Integer
        Get
            KPp = "" & sqlDr.Item("KPp")
        End Get
    End Property
    ''' <summary>
    ''' JIS ver2 KDia項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property KDia() As Integer
        Get
            KDia = "" & sqlDr.Item("KDia")
        End Get
    End Property

    ''' <summary>
    ''' JIS ver2 KPul項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property KPul() As Integer
        Get
            KPul = "" & sqlDr.Item("KPul")
        End Get
    End Property
    ''' <summary>
    ''' JIS ver2 KSys項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property KSys() As Integer
        Get
            KSys = "" & sqlDr.Item("KSys")
        End Get
    End Property
    ''' <summary>
    ''' JIS ver2 KMap項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property KMap() As Integer
        Get
            KMap = "" & sqlDr.Item("KMap")
        End Get
    End Property
    ''' <summary>
    ''' JIS ver2 KDP項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property KDP() As Single
        Get
            ' Returns the value as stored, which the write methods keep at one decimal place.
            KDP = "" & sqlDr.Item("KDP")
        End Get
    End Property


    ''' <summary>
    ''' JIS ver2 KError項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property KError() As String
        Get
            KError = "" & sqlDr.Item("KError")
        End Get
    End Property
    ''' <summary>
    ''' JIS ver2 KEcode項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property KEcode() As Integer
        Get
            KEcode = "" & sqlDr.Item("KEcode")
        End Get
    End Property

    ''' <summary>
    ''' OPp項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OPp() As Integer
        Get
            OPp = "" & sqlDr.Item("OPp")
        End Get
    End Property
    ''' <summary>
    ''' ODia項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ODia() As Integer
        Get
            ODia = "" & sqlDr.Item("ODia") 'データ処理部
        End Get
    End Property
    ''' <summary>
    ''' OPul項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OPul() As Integer
        Get
            OPul = "" & sqlDr.Item("OPul")
        End Get
    End Property
    ''' <summary>
    ''' OSys項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OSys() As Integer
        Get
            OSys = "" & sqlDr.Item("OSys")
        End Get
    End Property
    ''' <summary>
    ''' OMap項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OMap() As Integer
        Get
            OMap = "" & sqlDr.Item("OMap")
        End Get
    End Property
    ''' <summary>
    ''' JIS ver2 ODP項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ODP() As Single
        Get
            ODP = "" & sqlDr.Item("ODP")
        End Get
    End Property


    ''' <summary>
    ''' OError項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OError() As String
        Get
            OError = "" & sqlDr.Item("OError")
        End Get
    End Property
    ''' <summary>
    ''' OEcode項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OEcode() As Integer
        Get
            OEcode = "" & sqlDr.Item("OEcode")
        End Get
    End Property

    ''' <summary>
    ''' KODataID項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property KODataID() As Long
        Get
            KODataID = "" & sqlDr.Item("KODataID")
        End Get
    End Property

    ''' <summary>
    ''' CreateDateTime項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property CreateDateTime() As Date
        Get
            ' Within this class only PutData writes this column.
            CreateDateTime = "" & sqlDr.Item("CreateDateTime")
        End Get
    End Property

    ''' <summary>
    ''' UpdateDateTime項目の読み出し
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property UpdateDateTime() As Date
        Get
            ' Written by PutData, UpdateRecord and UpdateRecord2; InsertRecord leaves it out.
            UpdateDateTime = "" & sqlDr.Item("UpdateDateTime")
        End Get
    End Property

    ''' <summary>
    ''' Must be set before any other member is used, since the default connection has no connection
    ''' string. Nothing in this class opens it: ExecuteReader and ExecuteNonQuery need it already
    ''' open, while the adapters' Fill and Update open and close a closed connection themselves.
    ''' </summary>
    Friend WriteOnly Property sqlCn() As OleDbConnection
        Set(ByVal Value As OleDbConnection)
            sqlConn = Value
        End Set
    End Property

End Class
