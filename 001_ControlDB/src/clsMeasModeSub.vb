' Reads and writes the MeasModeSub table, whose rows carry an ID, a start time and an interval,
' over an OLE DB connection passed in through sqlCn. A caller either walks rows with
' CreateRecordSet, Read, the typed properties and CloseReader, which share the reader field, or
' copies a whole result into a tMeasModeSub array with GetData, which also returns the row count.
' Inserts write literal values built by ChgObjToSqlStr. Updates find a row by its ID together with
' its start time and rewrite its interval and update time. Each method returns True or False and
' puts the exception text in sErr.
Imports System.Data.OleDb

Public Class clsMeasModeSub
#Region "SQL static文字列定義"
    Private Const SelectSQL As String = "SELECT * FROM MeasModeSub"
    Private Const DeleteSQL As String = "DELETE FROM MeasModeSub"
    Private Const InsertSQL As String = "INSERT INTO MeasModeSub " & _
                                        "(ID, TimeStart, TimeInterval) " & _
                                        "VALUES ("
    Private Const UpdateSQL As String = "UPDATE MeasModeSub SET "
#End Region

#Region "その他 静的文字列定義"
    Private Const TBL_NAME As String = "MeasModeSub"
#End Region

#Region "メンバー変数定義"
    Private sqlConn As New OleDbConnection
    Private sqlDr As OleDbDataReader
#End Region

    Public Structure tMeasModeSub
        '' ID 
        Public ID As Long
        ''　開始時刻
        Public TimeStart As DateTime
        '' 間隔（秒）
        Public TimeInterval As Integer
        ' 作成日時
        Public CreateDateTime As DateTime
        ' 更新日時
        Public UpdateDateTime As DateTime
    End Structure

#Region "プロパティ"
    Public ReadOnly Property ID() As Long
        Get
            ' Reads from the reader's current row, so CreateRecordSet and a Read that returned
            ' True are needed first; the value passes through text, so a NULL column raises
            ' instead of yielding zero.
            ID = CType("" & sqlDr("ID"), Long)
        End Get
    End Property
    Public ReadOnly Property TimeStart() As DateTime
        Get
            TimeStart = CType("" & sqlDr("TimeStart"), DateTime)
        End Get
    End Property
    Public ReadOnly Property TimeInterval() As Integer
        Get
            TimeInterval = CType("" & sqlDr("TimeInterval"), Integer)
        End Get
    End Property
    Public ReadOnly Property CreateDateTime() As DateTime
        Get
            CreateDateTime = CType("" & sqlDr("CreateDateTime"), DateTime)
        End Get
    End Property
    Public ReadOnly Property UpdateDateTime() As DateTime
        Get
            UpdateDateTime = CType("" & sqlDr("UpdateDateTime"), DateTime)
        End Get
    End Property
    Friend WriteOnly Property sqlCn() As OleDbConnection
        Set(ByVal Value As OleDbConnection)
            ' Every query in this class uses this connection, so it must be set and open before
            ' the first call.
            sqlConn = Value
        End Set
    End Property

    Public ReadOnly Property FieldCount() As Integer
        Get
            FieldCount = sqlDr.FieldCount
        End Get
    End Property

    Public ReadOnly Property HasRows() As Boolean
        Get
            ' A closed reader would raise on HasRows, so it is reported as having no rows.
            If sqlDr.IsClosed Then
                HasRows = False
            Else
                HasRows = sqlDr.HasRows
            End If
        End Get
    End Property
#End Region

    '''**********************************************************************
    ''' <summary>
    ''' レコードセットを作成
    ''' </summary>
    ''' <param name="sCondition">取得条件</param>
    ''' <param name="sErr">[Out]ｴﾗｰﾒｯｾｰｼﾞ</param>
    ''' <returns>True=成功、False=失敗</returns>
    ''' <remarks></remarks>
    '''**********************************************************************
    Public Function CreateRecordSet(Optional ByVal sCondition As String = "", Optional ByRef sErr As String = "") As Boolean
        Dim sqlCmd As OleDbCommand
        Dim sSQL As String
        Try
            ' SQL文の発行
            sSQL = SelectSQL & " " & sCondition
            ' sCondition must be a full clause that can follow the table name; an empty value
            ' selects all rows.
            sqlCmd = New OleDbCommand(sSQL, sqlConn)
            ' DataReaderオブジェクトを作成する
            sqlDr = sqlCmd.ExecuteReader

            CreateRecordSet = True

        Catch exp As Exception
            ' A failure here goes only into sErr and is not logged.
            sErr = exp.Message
            CreateRecordSet = False
            Exit Function
        Finally
            ' Disposes only the command; sqlDr stays in use until CloseReader.
            If IsNothing(sqlCmd) = False Then sqlCmd.Dispose()
        End Try
    End Function

    '''**********************************************************************
    ''' <summary>
    ''' DataReaderオブジェクトを閉じる
    ''' </summary>
    ''' <param name="sErr">[Out]ｴﾗｰﾒｯｾｰｼﾞ</param>
    ''' <returns>True=成功、False=失敗</returns>
    ''' <remarks></remarks>
    '''**********************************************************************
    Public Function CloseReader(Optional ByRef sErr As String = "") As Boolean
        Try
            sqlDr.Close()
        Catch exp As Exception
            sErr = exp.Message
            WriteLogFile("Err:MeasModeSub:CloseReader:" & exp.Message)
            CloseReader = False
            Exit Function
        End Try
        CloseReader = True
    End Function

    '''**********************************************************************
    ''' <summary>
    ''' 次のレコードへポインタを移す
    ''' </summary>
    ''' <param name="sErr">[Out]ｴﾗｰﾒｯｾｰｼﾞ</param>
    ''' <returns>True=成功、False=失敗</returns>
    ''' <remarks></remarks>
    '''**********************************************************************
    Public Function Read(Optional ByRef sErr As String = "") As Boolean
        Try
            ' False means either no more rows or an error; only sErr tells them apart.
            Read = sqlDr.Read
        Catch exp As Exception
            sErr = exp.Message
            WriteLogFile("Err:MeasModeSub:Read:" & exp.Message)
            Read = False
        End Try
    End Function

    '''**********************************************************************
    ''' <summary>
    ''' 指定されたTBLにレコードを挿入します。
    ''' </summary>
    ''' <param name="lnID">ID</param>
    ''' <param name="dtTimeStart">開始時刻</param>
    ''' <param name="nTimeInteval">間隔（秒）</param>
    ''' <param name="sErr">[Out]ｴﾗｰﾒｯｾｰｼﾞ</param>
    ''' <returns>True=成功、False=失敗</returns>
    ''' <remarks></remarks>
    '''**********************************************************************
    Public Function InsertRecord(ByVal lnID As Long, _
                                 ByVal dtTimeStart As DateTime, _
                                 ByVal nTimeInteval As Integer, _
                                 Optional ByRef sErr As String = "") As Boolean
        Dim sqlCmd As OleDbCommand
        Dim sSQL As String
        Try
            ' Each value is turned into SQL text by ChgObjToSqlStr and concatenated straight into
            ' the VALUES list in the order ID, TimeStart, TimeInterval, matching the column list
            ' above.
            sSQL = InsertSQL & ChgObjToSqlStr(lnID) & _
                               ChgObjToSqlStr(dtTimeStart) & _
                               ChgObjToSqlStr(nTimeInteval)
            ' If the assembled text ends in a comma, that character is blanked so the list can be
            ' closed with ');'.
            If Mid(sSQL, sSQL.Length, 1) = "," Then Mid(sSQL, sSQL.Length, 1) = " "
            sSQL = sSQL & ");"

            sqlCmd = New OleDbCommand(sSQL, sqlConn)
            sqlCmd.ExecuteNonQuery()
        Catch exp As Exception
            sErr = exp.Message
            WriteLogFile("Err:MeasModeSub:InsertRecord:" & exp.Message)
            InsertRecord = False
            Exit Function
        Finally
            If IsNothing(sqlCmd) = False Then sqlCmd.Dispose()
        End Try

        ' Reached only when ExecuteNonQuery did not raise; affected rows are not counted.
        InsertRecord = True

    End Function

    '''**********************************************************************
    ''' <summary>
    ''' 指定されたTBLからレコードを削除します
    ''' </summary>
    ''' <param name="sID">ID</param>
    ''' <param name="sErr">[Out]ｴﾗｰﾒｯｾｰｼﾞ</param>
    ''' <returns>True=成功、False=失敗</returns>
    ''' <remarks></remarks>
    '''**********************************************************************
    Public Function DeleteRecord(Optional ByVal sID As String = "", _
                                 Optional ByRef sErr As String = "") As Boolean
        Dim sqlCmd As OleDbCommand
        Dim sSQL As String
        Dim sCondition As String

        Try
            ' Runs before the blank check, so an empty or Nothing sID fails here with the fixed
            ' message and nothing is deleted; once past this, the branch below always adds a
            ' WHERE.
            If IsNumeric(sID) = False Then
                sErr = "第１引数ミス"
                DeleteRecord = False
                Exit Function
            End If

            ' SQL文の発行
            If sID <> Nothing AndAlso sID.Trim() <> Nothing Then
                ' The trimmed value is pasted in, e.g. '7' gives 'DELETE FROM MeasModeSub WHERE ID
                ' = 7', which removes every row with that ID.
                sCondition = "WHERE ID = " & sID.Trim()
            End If
            sSQL = DeleteSQL & " " & sCondition
            sqlCmd = New OleDbCommand(sSQL, sqlConn)
            sqlCmd.ExecuteNonQuery()
        Catch exp As Exception
            sErr = exp.Message
            WriteLogFile("Err:MeasModeSub:DeleteRecord:" & exp.Message)
            DeleteRecord = False
            Exit Function
        Finally
            If IsNothing(sqlCmd) = False Then sqlCmd.Dispose()
        End Try

        DeleteRecord = True

    End Function

    '''**********************************************************************
    ''' <summary>
    ''' 指定された項目の値をアップデートします
    ''' </summary>
    ''' <param name="lnID">ID</param>
    ''' <param name="dtTimeStart">開始時刻</param>
    ''' <param name="nTimeInterval">間隔（秒）</param>
    ''' <param name="sErr">[Out]ｴﾗｰﾒｯｾｰｼﾞ</param>
    ''' <returns>True=成功、False=失敗</returns>
    ''' <remarks></remarks>
    '''**********************************************************************
    Public Function UpdateRecord(ByVal lnID As Long, _
                                 ByVal dtTimeStart As DateTime, _
                                 ByVal nTimeInterval As Integer, _
                                 Optional ByRef sErr As String = "") As Boolean
        Dim sqlCmd As OleDbCommand
        Dim sSQL As String

        ' TimeInterval and the current time from Now() are turned into SQL text by ChgObjToSqlStr;
        ' TimeStart is not changed, because it picks out the row together with the ID.
        sSQL = UpdateSQL & "TimeInterval = " & ChgObjToSqlStr(nTimeInterval) & _
                          "UpdateDateTime = " & ChgObjToSqlStr(Now())

        ' A trailing comma, if present, is blanked so the WHERE clause can follow.
        If Mid(sSQL, sSQL.Length, 1) = "," Then Mid(sSQL, sSQL.Length, 1) = " "
        ' The start time goes through a positional ? parameter typed as Date, so matching does not
        ' depend on how a date literal would be formatted; only rows whose ID and TimeStart both
        ' match are updated.
        sSQL &= " WHERE ID = " & lnID.ToString() & " AND TimeStart = ?"

        Try
            sqlCmd = New OleDbCommand(sSQL, sqlConn)
            sqlCmd.Parameters.Add("@TimeStart", OleDbType.Date).Value = dtTimeStart
            sqlCmd.ExecuteNonQuery()
        Catch exp As Exception
            sErr = exp.Message
            WriteLogFile("Err:MeasModeSub:UpdateRecord:" & exp.Message)
            UpdateRecord = False
            Exit Function
        Finally
            If IsNothing(sqlCmd) = False Then sqlCmd.Dispose()
        End Try

        ' True even when no row matched, since the affected count is not checked.
        UpdateRecord = True

    End Function

    '''**********************************************************************
    ''' <summary>
    ''' データを取得する
    ''' </summary>
    ''' <param name="sCondition">取得条件</param>
    ''' <param name="tData">[Out]取得データ配列</param>
    ''' <param name="lnCnt">[Out]取得データ件数</param>
    ''' <param name="sErr">[out]ｴﾗｰﾒｯｾｰｼﾞ</param>
    ''' <returns>True=成功、False=失敗</returns>
    ''' <remarks></remarks>
    '''**********************************************************************
    Public Function GetData(ByVal sCondition As String, _
                            ByRef tData() As tMeasModeSub, _
                            ByRef lnCnt As Long, _
                            Optional ByRef sErr As String = "") As Boolean
        Dim da As OleDbDataAdapter
        Dim cb As OleDbCommandBuilder
        Dim ds As New DataSet
        Dim dr As DataRow
        Dim nCnt As Integer

        Try
            ' The condition clause is appended after one space, as in CreateRecordSet.
            da = New OleDbDataAdapter _
                        (SelectSQL & " " & sCondition, sqlConn)

            '// DataAdapterからテーブルにデータをセット
            da.Fill(ds, TBL_NAME)

            '// オートコミットの設定
            cb = New OleDbCommandBuilder(da)

            '// 取得データを配列に格納
            For Each dr In ds.Tables(TBL_NAME).Rows

                ' tData is not erased first. The first row's ReDim Preserve cuts it to one
                ' element, so after n rows it holds exactly n. With no rows it keeps whatever the
                ' caller passed, and only lnCnt, which is then 0, shows that.
                ReDim Preserve tData(nCnt)
                With tData(nCnt)
                    ' A NULL in any of these columns fails the text conversion and ends in the
                    ' Catch.
                    .ID = CType("" & dr("ID"), Long)
                    .TimeStart = CType("" & dr("TimeStart"), DateTime)
                    .TimeInterval = CType("" & dr("TimeInterval"), Integer)
                    .CreateDateTime = CType("" & dr("CreateDateTime"), DateTime)
                    .UpdateDateTime = CType("" & dr("UpdateDateTime"), DateTime)
                End With

                nCnt = nCnt + 1
            Next

        Catch exp As Exception
            sErr = exp.Message
            WriteLogFile("Err:MeasModeSub:GetData:" & exp.Message)
            GetData = False
            Exit Function
        Finally
            ds.Dispose()
            ' Set in Finally so it is filled on failure too, holding the rows converted before the
            ' error; for example, an error on the third row leaves lnCnt = 2.
            lnCnt = nCnt
        End Try

        GetData = True

    End Function

End Class
