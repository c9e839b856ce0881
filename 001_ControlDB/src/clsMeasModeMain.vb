' Reads and writes the MeasModeMain table over an OLE DB connection that a caller passes in
' through sqlCn. Rows can be walked one at a time: CreateRecordSet opens a data reader held in a
' field, Read advances it, the typed properties pull columns from its current row, and CloseReader
' ends it. GetData instead copies a whole result into an array of tMeasModeMain. Insert, delete
' and update each build a command, run it and return a Boolean, with the exception text in sErr.
' Every method uses the one connection field, so it must be set and open beforehand, and only one
' reader is held at a time.
Imports System.Data.OleDb

Public Class clsMeasModeMain
    ''' <summary>SQL文（SELECT）</summary>
    Private Const SelectSQL As String = "SELECT * FROM MeasModeMain"

    ''' <summary>SQL文（DELETE）</summary>
    Private Const DeleteSQL As String = "DELETE FROM MeasModeMain"

    ''' <summary>SQL文（INSERT）</summary>
    Private Const InsertSQL As String = "INSERT INTO MeasModeMain " & _
                                        "(ModeName) " & _
                                        "VALUES ("
    ''' <summary>SQL文（UPDATE）</summary>
    Private Const UpdateSQL As String = "UPDATE MeasModeMain SET "

    ''' <summary>テーブル名</summary>
    Private Const TBL_NAME As String = "MeasModeMain"

    ''' <summary>DB接続(Connection)</summary>
    Private sqlConn As New OleDbConnection
    ''' <summary>DB読込(Reader)</summary>
    Private sqlDr As OleDbDataReader

    ''' <summary>
    ''' Holds one fetched row; GetData fills one element per row, and the fields take the table
    ''' columns of the same names.
    ''' </summary>
    Public Structure tMeasModeMain
        Public ID As Long           ' ID
        Public ModeName As String   ' モード名
        ' 作成日時
        Public CreateDateTime As DateTime
        ' 更新日時
        Public UpdateDateTime As DateTime
    End Structure

    '''**********************************************************************
    ''' <summary>テーブル外部変数定義</summary>
    '''**********************************************************************
    ''' <summary> ID </summary>
    Public ReadOnly Property ID() As Long
        Get
            ' Reads the current row of the open reader, so CreateRecordSet and a Read that
            ' returned True must come first. The column is joined to an empty string before
            ' conversion, so the value passes through text and CType applies string-to-Long rules;
            ' a NULL ID becomes an empty string, which cannot convert and raises.
            ID = CType("" & sqlDr("ID"), Long)
        End Get
    End Property

    ''' <summary> モード名 </summary>
    Public ReadOnly Property ModeName() As String
        Get
            ' Because of the same empty-string join, a NULL mode name comes back as an empty
            ' string rather than raising.
            ModeName = CType("" & sqlDr("ModeName"), String)
        End Get
    End Property

    ''' <summary> 作成日時 </summary>
    Public ReadOnly Property CreateDateTime() As DateTime
        Get
            ' The date is rebuilt from its text form, so a NULL here raises instead of giving a
            ' default date.
            CreateDateTime = CType("" & sqlDr("CreateDateTime"), DateTime)
        End Get
    End Property

    ''' <summary> 更新日時 </summary>
    Public ReadOnly Property UpdateDateTime() As DateTime
        Get
            UpdateDateTime = CType("" & sqlDr("UpdateDateTime"), DateTime)
        End Get
    End Property

    '''**********************************************************************
    ''' <summary>
    ''' 共有中DataBase接続Connection情報を入れる
    ''' </summary>
    ''' <remarks></remarks>
    '''**********************************************************************
    Friend WriteOnly Property sqlCn() As OleDbConnection
        Set(ByVal Value As OleDbConnection)
            ' Replaces the connection created with the object; every query in this class runs
            ' against whatever this holds.
            sqlConn = Value
        End Set
    End Property

    '''**********************************************************************
    ''' <summary>フィールド数を取得します</summary>
    ''' <value>現在の行の列数</value>
    ''' <remarks></remarks>
    '''**********************************************************************
    Public ReadOnly Property FieldCount() As Integer
        Get
            ' Needs a reader from CreateRecordSet; while sqlDr is Nothing this raises.
            FieldCount = sqlDr.FieldCount
        End Get
    End Property

    '''**********************************************************************
    ''' <summary>
    ''' Datareaderでデータが読み込まれているかを示す値を取得します。
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    '''**********************************************************************
    Public ReadOnly Property HasRows() As Boolean
        Get
            ' HasRows on a closed reader would raise, so a closed reader is reported as having no
            ' rows.
            If sqlDr.IsClosed Then
                HasRows = False
            Else
                HasRows = sqlDr.HasRows
            End If
        End Get
    End Property

    '''**********************************************************************
    ''' <summary>
    ''' レコードセットを作成する
    ''' </summary>
    ''' <param name="sCondition">取得条件</param>
    ''' <param name="sErr">[Out]エラーメッセージ</param>
    ''' <returns>True=成功、False=失敗</returns>
    ''' <remarks></remarks>
    '''**********************************************************************
    Public Function CreateRecordSet(Optional ByVal sCondition As String = "", Optional ByRef sErr As String = "") As Boolean
        Dim sqlCmd As OleDbCommand
        Dim sSQL As String
        Try
            ' SQL文の発行
            sSQL = SelectSQL & " " & sCondition
            ' sCondition follows the SELECT after one space, so it must be a complete clause such
            ' as 'WHERE ID = 3' or 'ORDER BY ModeName'; an empty value selects every row.
            sqlCmd = New OleDbCommand(sSQL, sqlConn)

            ' DataReaderオブジェクトを作成する
            sqlDr = sqlCmd.ExecuteReader

            CreateRecordSet = True

        Catch exp As Exception
            ' Unlike the other methods, a failure here is returned in sErr but not written to the
            ' log.
            sErr = exp.Message
            CreateRecordSet = False
            Exit Function
        Finally
            ' sqlCmd stays Nothing if construction failed, hence the check; the reader in sqlDr is
            ' not closed here, which is left to CloseReader.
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
            ' If CreateRecordSet never succeeded, sqlDr is Nothing, this raises, and the method
            ' returns False.
            sqlDr.Close()
        Catch exp As Exception
            sErr = exp.Message
            WriteLogFile("Err:MeasModeMain:CloseReader:" & exp.Message)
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
            ' False means either that the rows are used up or that an error occurred; only sErr
            ' being set tells the two apart.
            Read = sqlDr.Read
        Catch exp As Exception
            sErr = exp.Message
            WriteLogFile("Err:MeasModeMain:Read:" & exp.Message)
            Read = False
        End Try
    End Function

    '''**********************************************************************
    ''' <summary>
    ''' 指定されたTBLにレコードを挿入します。
    ''' </summary>
    ''' <param name="sModeName">モード名</param>
    ''' <param name="sErr">[Out]ｴﾗｰﾒｯｾｰｼﾞ</param>
    ''' <returns>True=成功、False=失敗</returns>
    ''' <remarks></remarks>
    '''**********************************************************************
    Public Function InsertRecord(ByVal sModeName As String, _
                                 Optional ByRef sErr As String = "") As Boolean
        Dim sqlCmd As OleDbCommand
        Dim sSQL As String
        Try
            ' Only ModeName is listed, so ID and both timestamps get whatever the table supplies
            ' for omitted columns. The value goes through a positional ? placeholder, which OLE DB
            ' matches by order, not by the parameter's name.
            sSQL = InsertSQL & "?);"

            sqlCmd = New OleDbCommand(sSQL, sqlConn)
            ' ModeNameValue turns a Nothing name into a database NULL.
            sqlCmd.Parameters.Add(New OleDbParameter("ModeName", OleDbType.VarWChar)).Value = ModeNameValue(sModeName)
            sqlCmd.ExecuteNonQuery()
        Catch exp As Exception
            sErr = exp.Message
            WriteLogFile("Err:MeasModeMain:InsertRecord:" & exp.Message)
            InsertRecord = False
            Exit Function
        Finally
            If IsNothing(sqlCmd) = False Then sqlCmd.Dispose()
        End Try

        ' Reached only when the command ran without raising; the number of affected rows is not
        ' checked.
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
            ' SQL文の発行
            If sID <> Nothing AndAlso sID.Trim() <> Nothing Then
                ' A non-numeric ID is refused before any SQL runs; the Finally block still
                ' executes but finds sqlCmd Nothing.
                If IsNumeric(sID.Trim()) = False Then
                    sErr = "第１引数ミス"
                    DeleteRecord = False
                    Exit Function
                End If
                sCondition = sCondition & "ID = " & sID.Trim()
            End If

            ' With sCondition empty the statement has no WHERE and removes every row in the table;
            ' otherwise ' 7 ' yields 'DELETE FROM MeasModeMain WHERE ID = 7'.
            sSQL = DeleteSQL & IIf(sCondition = "", "", " WHERE " & sCondition)
            sqlCmd = New OleDbCommand(sSQL, sqlConn)
            sqlCmd.ExecuteNonQuery()
        Catch exp As Exception
            sErr = exp.Message
            WriteLogFile("Err:MeasModeMain:DeleteRecord:" & exp.Message)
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
    ''' <param name="sID">一意のID</param>
    ''' <param name="sModeName">モード名</param>
    ''' <param name="sErr">[Out]ｴﾗｰﾒｯｾｰｼﾞ</param>
    ''' <returns>True=成功、False=失敗</returns>
    ''' <remarks></remarks>
    '''**********************************************************************
    Public Function UpdateRecord(ByVal sID As String, _
                                 ByVal sModeName As String, _
                                 Optional ByRef sErr As String = "") As Boolean
        Dim sqlCmd As OleDbCommand
        Dim sSQL As String

        ' This check runs before the Try, so a non-numeric or Nothing ID returns the fixed message
        ' without building a command.
        If IsNumeric(sID) = False Then
            sErr = "第１引数ミス"
            UpdateRecord = False
            Exit Function
        End If

        sSQL = UpdateSQL & "ModeName = ?"

        ' sID is appended untrimmed, e.g. '5' gives 'UPDATE MeasModeMain SET ModeName = ? WHERE ID
        ' = 5'; UpdateDateTime is not set by this statement.
        sSQL &= " WHERE ID = " & sID

        Try
            sqlCmd = New OleDbCommand(sSQL, sqlConn)
            sqlCmd.Parameters.Add(New OleDbParameter("ModeName", OleDbType.VarWChar)).Value = ModeNameValue(sModeName)
            sqlCmd.ExecuteNonQuery()
        Catch exp As Exception
            sErr = exp.Message
            WriteLogFile("Err:MeasModeMain:UpdateRecord:" & exp.Message)
            UpdateRecord = False
            Exit Function
        Finally
            If IsNothing(sqlCmd) = False Then sqlCmd.Dispose()
        End Try

        ' True also when no row had that ID, since the affected count is ignored.
        UpdateRecord = True

    End Function

    ''' <summary>
    ''' Maps Nothing to DBNull.Value so the parameter stores SQL NULL; an empty string is passed
    ''' through and stored as an empty string.
    ''' </summary>
    Private Function ModeNameValue(ByVal sModeName As String) As Object
        If sModeName Is Nothing Then
            Return DBNull.Value
        End If
        Return sModeName
    End Function

    '''**********************************************************************
    ''' <summary>
    ''' データを取得する
    ''' </summary>
    ''' <param name="sCondition">取得条件</param>
    ''' <param name="tData">[Out]取得データ</param>
    ''' <param name="sErr">[out]ｴﾗｰﾒｯｾｰｼﾞ</param>
    ''' <returns>True=成功、False=失敗</returns>
    ''' <remarks></remarks>
    '''**********************************************************************
    Public Function GetData(ByVal sCondition As String, _
                            ByRef tData() As tMeasModeMain, _
                            Optional ByRef sErr As String = "") As Boolean
        Dim da As OleDbDataAdapter
        Dim cb As OleDbCommandBuilder
        Dim ds As New DataSet
        Dim dr As DataRow
        Dim nCnt As Integer

        Try
            ' The condition is appended after one space, following the same rule as
            ' CreateRecordSet.
            da = New OleDbDataAdapter _
                        (SelectSQL & " " & sCondition, sqlConn)

            '// DataAdapterからテーブルにデータをセット
            da.Fill(ds, TBL_NAME)

            '// オートコミットの設定
            cb = New OleDbCommandBuilder(da)

            '// 取得データを配列に格納
            Erase tData
            For Each dr In ds.Tables(TBL_NAME).Rows

                ' The array grows by one element per row. With no rows tData is Nothing,
                ' and no count is returned.
                ReDim Preserve tData(nCnt)
                With tData(nCnt)
                    ' Each column goes through the same empty-string join and CType conversion as
                    ' the reader properties, so a NULL ID or date raises and lands in the Catch.
                    .ID = CType("" & dr("ID"), Long)
                    .ModeName = CType("" & dr("ModeName"), String)
                    .CreateDateTime = CType("" & dr("CreateDateTime"), DateTime)
                    .UpdateDateTime = CType("" & dr("UpdateDateTime"), DateTime)
                End With

                nCnt = nCnt + 1
            Next

        Catch exp As Exception
            ' On failure tData keeps the elements already converted, so callers should act on the
            ' False result and not on the array.
            sErr = exp.Message
            WriteLogFile("Err:MeasModeMain:GetData:" & exp.Message)
            GetData = False
            Exit Function
        Finally
            ' Runs on both paths, including after Exit Function in the Catch.
            ds.Dispose()
        End Try

        GetData = True

    End Function

End Class
