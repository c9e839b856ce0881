' Reads and writes the Hospital table over one OleDb connection that the caller supplies through
' sqlCn. Rows can be read in two ways: a forward-only reader (CreateRecordSet, then Read, then the
' column properties, then CloseReader), or a DataSet copy (GetData). Rows are written either by
' direct commands (InsertRecord, UpdateRecord, DeleteRecord) or through a DataSet with an
' OleDbCommandBuilder (PutData, UpdateRecord2). Each function catches its exceptions, returns
' False, puts the message in sErr and passes it to WriteLogFile. Option Strict Off is what lets
' the "" & value pattern convert into the Long and Date members.
Option Strict Off
Option Explicit On 

Imports System.Data.OleDb

Public Class clsHospital
    '-------------------------------------------------------------------------------
    '　概      要：病院テーブル操作クラス
    '　備      考：
    '　変      更：
    '-------------------------------------------------------------------------------
    Public Structure tHospital
        ''' <summary>
        ''' Fields follow the Hospital columns. ID is read back by GetData but no method writes it,
        ''' and CreateDateTime is written only by PutData.
        ''' </summary>
        Dim ID As Long                  'ID
        Dim LastName As String          '病院名
        Dim FirstName As String         '正式名
        Dim Address As String           '住所
        Dim Phone As String             '電話番号
        Dim Email As String             'メールアドレス
        Dim CompanyName As String       '会社名
        Dim CreateDateTime As Date      '登録日時
    End Structure

    ''' <summary>
    ''' CreateRecordSet appends an optional condition to this; GetData, PutData and UpdateRecord2
    ''' use it unfiltered, so they load every row.
    ''' </summary>
    Private Const SelectSQL As String = "SELECT * FROM Hospital"
    Private Const DeleteSQL As String = "DELETE FROM Hospital"
    ''' <summary>
    ''' Left open on purpose: InsertRecord appends the six placeholders and the closing ");" in the
    ''' same column order.
    ''' </summary>
    Private Const InsertSQL As String = "INSERT INTO Hospital (" & _
            "LastName, FirstName, Address, Phone, Email, CompanyName" & _
            ") VALUES ("
    Private Const UpdateSQL As String = "UPDATE Hospital SET "

    Private Const TBL_NAME As String = "Hospital"

    ''' <summary>
    ''' Starts as an unopened connection until sqlCn replaces it. ExecuteReader and ExecuteNonQuery
    ''' need an open connection, while adapter Fill/Update open and close a closed one themselves.
    ''' </summary>
    Private sqlConn As New OleDbConnection
    ''' <summary>
    ''' Shared by CreateRecordSet, Read, CloseReader and every column property. It stays Nothing
    ''' until CreateRecordSet succeeds.
    ''' </summary>
    Private sqlDr As OleDbDataReader

    ReadOnly Property ID() As Long
        '-------------------------------------------------------------------------------
        '　機      能：ID　プロパティーGET
        '　返      値：ID
        '　備      考：
        '-------------------------------------------------------------------------------
        Get
            ' Reads the current reader row, so Read must have returned True first. A DBNull
            ' becomes "", and converting "" to Long throws.
            ID = "" & sqlDr.Item("ID")
        End Get
    End Property


    ReadOnly Property LastName() As String
        '-------------------------------------------------------------------------------
        '　機      能：病院名　プロパティーGET
        '　返      値：病院名
        '　備      考：
        '-------------------------------------------------------------------------------
        Get
            ' Concatenating with "" turns a DBNull column into an empty string instead of
            ' throwing. The other string properties below do the same.
            LastName = "" & sqlDr.Item("LastName")
        End Get
    End Property

    ReadOnly Property FirstName() As String
        '-------------------------------------------------------------------------------
        '　機      能：正式名　プロパティーGET
        '　返      値：正式名
        '　備      考：
        '-------------------------------------------------------------------------------
        Get
            FirstName = "" & sqlDr.Item("FirstName")
        End Get
    End Property

    ReadOnly Property Address() As String
        '-------------------------------------------------------------------------------
        '　機      能：住所　プロパティーGET
        '　返      値：住所
        '　備      考：
        '-------------------------------------------------------------------------------
        Get
            Address = "" & sqlDr.Item("Address")
        End Get
    End Property

    ReadOnly Property Phone() As String
        '-------------------------------------------------------------------------------
        '　機      能：電話番号　プロパティーGET
        '　返      値：電話番号
        '　備      考：
        '-------------------------------------------------------------------------------
        Get
            Phone = "" & sqlDr.Item("Phone")
        End Get
    End Property

    ReadOnly Property Email() As String
        '-------------------------------------------------------------------------------
        '　機      能：メールアドレス　プロパティーGET
        '　返      値：メールアドレス
        '　備      考：
        '-------------------------------------------------------------------------------
        Get
            Email = "" & sqlDr.Item("Email")
        End Get
    End Property

    ReadOnly Property CompanyName() As String
        '-------------------------------------------------------------------------------
        '　機      能：会社名　プロパティーGET
        '　返      値：会社名
        '　備      考：
        '-------------------------------------------------------------------------------
        Get
            CompanyName = "" & sqlDr.Item("CompanyName")
        End Get
    End Property

    ReadOnly Property CreateDateTime() As Date
        '-------------------------------------------------------------------------------
        '　機      能：登録日時　プロパティーGET
        '　返      値：登録日時
        '　備      考：
        '-------------------------------------------------------------------------------
        Get
            ' The value goes through a string before the implicit Date conversion, so a NULL
            ' column gives "" and the conversion throws.
            CreateDateTime = "" & sqlDr.Item("CreateDateTime")
        End Get
    End Property

    ''' <summary>
    ''' Must be set before any other call; every command and adapter in the class uses this
    ''' connection.
    ''' </summary>
    Friend WriteOnly Property sqlCn() As OleDbConnection
        '-------------------------------------------------------------------------------
        '　機      能：コネクション　プロパティーSET
        '　返      値：なし
        '　備      考：
        '-------------------------------------------------------------------------------
        Set(ByVal Value As OleDbConnection)
            sqlConn = Value
        End Set
    End Property


    Public ReadOnly Property FieldCount() As Integer
        '-------------------------------------------------------------------------------
        '　機      能：フィールド数の取得
        '　返      値：フィールド数
        '　備      考：
        '-------------------------------------------------------------------------------
        Get
            ' Counts the columns of the last SELECT, which is SELECT *, so it depends on the table
            ' schema rather than on tHospital.
            FieldCount = sqlDr.FieldCount
        End Get
    End Property

    Public ReadOnly Property HasRows() As Boolean
        '-------------------------------------------------------------------------------
        '　機      能：データーが有るかどうかのチェック
        '　返      値：有り  - True
        '            無し  - False
        '　備      考：
        '-------------------------------------------------------------------------------
        Get
            ' Checking IsClosed first matters because HasRows throws on a closed reader. After
            ' CloseReader this returns False rather than raising.
            If sqlDr.IsClosed Then
                HasRows = False
            Else
                HasRows = sqlDr.HasRows
            End If
        End Get
    End Property


    Public Function CreateRecordSet(Optional ByVal sCondition As String = "", Optional ByRef sErr As String = "") As Boolean
        '-------------------------------------------------------------------------------
        '　機      能：レコードセットの作成
        '　返      値：True - レコードセットの作成成功
        '                        False - レコードセットの作成失敗
        '　機      能：条件付き抽出でレコードセットの作成
        '　返      値：True - レコードセットの作成成功
        '                        False - レコードセットの作成失敗
        '　備      考：
        '-------------------------------------------------------------------------------
        Dim sqlCmd As OleDbCommand

        Try
            ' sCondition is raw SQL text appended after a space, e.g. "WHERE ID = 5" gives "SELECT
            ' * FROM Hospital WHERE ID = 5". An empty condition selects every row.
            sqlCmd = New OleDbCommand(SelectSQL & " " & sCondition, sqlConn)
            ' Replaces sqlDr without closing any reader left open by an earlier call, so callers
            ' should call CloseReader between record sets.
            sqlDr = sqlCmd.ExecuteReader()

        Catch ex As Exception
            '失敗処理
            sErr = ex.Message
            WriteLogFile("Err:Hospital:CreateRecordSet:" & ex.Message)
            Return False

        Finally
            If Not IsNothing(sqlCmd) Then
                sqlCmd.Dispose()
            End If
        End Try

        Return True

    End Function

    Public Function CloseReader(Optional ByRef sErr As String = "") As Boolean
        '-------------------------------------------------------------------------------
        '　機      能：レコードセットを閉じる
        '　返      値：True - クローズ成功
        '                        False - クローズ失敗
        '　備      考：
        '-------------------------------------------------------------------------------
        Try
            ' Fails, and returns False, if CreateRecordSet never succeeded and sqlDr is still
            ' Nothing.
            sqlDr.Close()

        Catch ex As Exception
            '失敗処理
            sErr = ex.Message
            WriteLogFile("Err:Hospital:CloseReader:" & ex.Message)
            Return False
        End Try

        Return True
    End Function

    Public Function Read(Optional ByRef sErr As String = "") As Boolean
        '-------------------------------------------------------------------------------
        '　機      能：データーの読み込み
        '　返      値：True - データー取得
        '            False - データー無し
        '　備      考：
        '-------------------------------------------------------------------------------
        Try
            ' Advances to the next row. Returns False once past the last row, and also on an
            ' exception, so the caller can only tell the two apart by sErr.
            Read = sqlDr.Read

        Catch ex As Exception
            '失敗処理
            sErr = ex.Message
            WriteLogFile("Err:Hospital:Read:" & ex.Message)
            Read = False
        End Try

    End Function

    Public Function InsertRecord(ByVal tData As tHospital, Optional ByRef sErr As String = "") As Boolean
        '-------------------------------------------------------------------------------
        '　機      能：登録
        '　返      値：True - 登録成功
        '                        False - 登録失敗
        '　備      考：
        '-------------------------------------------------------------------------------
        Dim sqlCmd As OleDbCommand
        Dim sSQL As String

        Console.WriteLine("InsertRecord()")

        Try
            ' OleDb binds "?" markers by position, giving "INSERT INTO Hospital (LastName, ...,
            ' CompanyName) VALUES (?, ?, ?, ?, ?, ?);".
            sSQL = InsertSQL & "?, ?, ?, ?, ?, ?"
            sSQL = sSQL & ");"

            sqlCmd = New OleDbCommand(sSQL, sqlConn)
            ' The names passed here are ignored by OleDb, so these six calls must stay in the same
            ' order as the column list in InsertSQL.
            sqlCmd.Parameters.AddWithValue("@LastName", ToParamValue(tData.LastName))
            sqlCmd.Parameters.AddWithValue("@FirstName", ToParamValue(tData.FirstName))
            sqlCmd.Parameters.AddWithValue("@Address", ToParamValue(tData.Address))
            sqlCmd.Parameters.AddWithValue("@Phone", ToParamValue(tData.Phone))
            sqlCmd.Parameters.AddWithValue("@Email", ToParamValue(tData.Email))
            sqlCmd.Parameters.AddWithValue("@CompanyName", ToParamValue(tData.CompanyName))
            sqlCmd.ExecuteNonQuery()

        Catch ex As Exception
            '失敗処理
            sErr = ex.Message
            WriteLogFile("Err:Hospital:InsertRecord:" & ex.Message)
            Return False

        Finally
            If Not IsNothing(sqlCmd) Then
                sqlCmd.Dispose()
            End If

        End Try

        Return True
    End Function

    ''' <summary>
    ''' Maps a Nothing string to DBNull.Value so the column is written as SQL NULL. An empty string
    ''' is still written as "".
    ''' </summary>
    Private Shared Function ToParamValue(ByVal sValue As String) As Object
        If sValue Is Nothing Then
            Return DBNull.Value
        End If
        Return sValue
    End Function

    Public Function DeleteRecord(Optional ByRef sErr As String = "") As Boolean
        '-------------------------------------------------------------------------------
        '　機      能：削除
        '　返      値：True - 削除成功
        '                        False - 削除失敗
        '　備      考：
        '-------------------------------------------------------------------------------
        Dim sqlCmd As OleDbCommand
        Dim sSQL As String

        Try
            ' No condition is added, so the statement affects every row of Hospital.
            sSQL = DeleteSQL

            sqlCmd = New OleDbCommand(sSQL, sqlConn)
            sqlCmd.ExecuteNonQuery()

        Catch ex As Exception
            '失敗処理
            sErr = ex.Message
            WriteLogFile("Err:Hospital:DeleteRecord:" & ex.Message)
            Return False

        Finally
            If Not IsNothing(sqlCmd) Then
                sqlCmd.Dispose()
            End If
        End Try

        Return True

    End Function

    Public Function UpdateRecord(ByVal tData As tHospital, Optional ByRef sErr As String = "") As Boolean
        '-------------------------------------------------------------------------------
        '　機      能：更新
        '　返      値：True - 更新成功
        '                        False - 更新失敗
        '　備      考：
        '-------------------------------------------------------------------------------
        Dim sqlCmd As OleDbCommand
        Dim sSQL As String

        sSQL = UpdateSQL

        ' Each assignment ends with a comma so lines can be added or removed freely; the check
        ' below blanks the final one.
        sSQL = sSQL & "LastName = ?,"
        sSQL = sSQL & "FirstName = ?,"
        sSQL = sSQL & "Address = ?,"
        sSQL = sSQL & "Phone = ?,"
        sSQL = sSQL & "Email = ?,"
        sSQL = sSQL & "CompanyName = ?,"
        ' Mid as a statement overwrites in place. "...CompanyName = ?," becomes "...CompanyName =
        ' ? ", leaving valid SQL with no WHERE clause.
        If Mid(sSQL, sSQL.Length, 1) = "," Then
            Mid(sSQL, sSQL.Length, 1) = " "
        End If

        Try
            sqlCmd = New OleDbCommand(sSQL, sqlConn)
            ' Trim is called on each field, so a Nothing member throws inside the Try and the
            ' method returns False. Parameter order must match the SET list above.
            sqlCmd.Parameters.AddWithValue("@LastName", tData.LastName.Trim())
            sqlCmd.Parameters.AddWithValue("@FirstName", tData.FirstName.Trim())
            sqlCmd.Parameters.AddWithValue("@Address", tData.Address.Trim())
            sqlCmd.Parameters.AddWithValue("@Phone", tData.Phone.Trim())
            sqlCmd.Parameters.AddWithValue("@Email", tData.Email.Trim())
            sqlCmd.Parameters.AddWithValue("@CompanyName", tData.CompanyName.Trim())
            sqlCmd.ExecuteNonQuery()

        Catch ex As Exception
            '失敗処理
            sErr = ex.Message
            WriteLogFile("Err:Hospital:UpdateRecord:" & ex.Message)
            Return False

        Finally
            If Not IsNothing(sqlCmd) Then
                sqlCmd.Dispose()
            End If
        End Try

        Return True

    End Function


    Public Function UpdateRecord2(ByVal tData As tHospital, Optional ByRef sErr As String = "") As Boolean
        '-------------------------------------------------------------------------------
        '　機      能：更新
        '　返      値：True - 更新成功
        '                        False - 更新失敗
        '　備      考：
        '-------------------------------------------------------------------------------
        Dim sqlAdp As OleDbDataAdapter
        Dim sqlCmdBld As OleDbCommandBuilder
        Dim dr As DataRow
        Dim dtst As New DataSet

        Try
            ' Loads the whole table into the DataSet so its rows can be edited locally and written
            ' back by the adapter.
            sqlAdp = New OleDbDataAdapter(SelectSQL, sqlConn)
            sqlAdp.Fill(dtst, TBL_NAME)
            ' The builder generates the UPDATE that sqlAdp.Update needs from the SELECT. That
            ' generation requires key column information from the table.
            sqlCmdBld = New OleDbCommandBuilder(sqlAdp)

            ' Every loaded row receives the same trimmed values from tData.
            For Each dr In dtst.Tables(TBL_NAME).Rows
                dr.BeginEdit()
                dr.Item("LastName") = tData.LastName.Trim()
                dr.Item("FirstName") = tData.FirstName.Trim()
                dr.Item("Address") = tData.Address.Trim()
                dr.Item("Phone") = tData.Phone.Trim()
                dr.Item("Email") = tData.Email.Trim()
                dr.Item("CompanyName") = tData.CompanyName.Trim()
                dr.EndEdit()
            Next
            ' Writes only the rows whose state changed to Modified through the builder-generated
            ' UPDATE.
            sqlAdp.Update(dtst, TBL_NAME)

        Catch ex As Exception
            '失敗処理
            sErr = ex.Message
            WriteLogFile("Err:Hospital:UpdateRecord2:" & ex.Message)
            Return False

        Finally
            dtst.Dispose()
        End Try

        Return True

    End Function

    Public Function GetData(ByRef tData() As tHospital, ByRef lnCnt As Long, Optional ByRef sErr As String = "") As Boolean
        '-------------------------------------------------------------------------------
        '　機      能：データー取得
        '　返      値：True - データー取得成功
        '                        False - データー取得失敗
        '　引      数：Arr - データー取得配列
        '                        Cnt - データー件数
        '      　　　sErr - エラーメッセージ
        '　備      考：
        '-------------------------------------------------------------------------------
        Dim sqlAdp As OleDbDataAdapter
        Dim sqlCmdBld As OleDbCommandBuilder
        Dim dr As DataRow
        Dim cnt As Integer
        Dim dtst As New DataSet

        Try
            sqlAdp = New OleDbDataAdapter(SelectSQL, sqlConn)
            sqlAdp.Fill(dtst, TBL_NAME)
            sqlCmdBld = New OleDbCommandBuilder(sqlAdp)

            cnt = 0
            For Each dr In dtst.Tables(TBL_NAME).Rows
                ' Grows the caller's array by one element per row. For 3 rows it ends with indices
                ' 0 to 2 and lnCnt = 3. With no rows the array is left as passed in.
                ReDim Preserve tData(cnt)
                With tData(cnt)
                    ' The "" & pattern with implicit conversion means a NULL ID or CreateDateTime
                    ' throws here and aborts the whole load with False.
                    .ID = "" & dr.Item("ID")
                    .LastName = "" & dr.Item("LastName")
                    .FirstName = "" & dr.Item("FirstName")
                    .Address = "" & dr.Item("Address")
                    .Phone = "" & dr.Item("Phone")
                    .Email = "" & dr.Item("Email")
                    .CompanyName = "" & dr.Item("CompanyName")
                    .CreateDateTime = "" & dr.Item("CreateDateTime")
                End With
                cnt = cnt + 1
            Next

        Catch ex As Exception
            '失敗処理
            sErr = ex.Message
            WriteLogFile("Err:Hospital:GetData:" & ex.Message)
            Return False

        Finally
            dtst.Dispose()
        End Try

        ' Reached only on success, so on failure lnCnt keeps whatever value the caller passed.
        lnCnt = cnt

        Return True
    End Function


    Public Function PutData(ByRef tData As tHospital, Optional ByRef sErr As String = "") As Boolean
        '-------------------------------------------------------------------------------
        '　機      能：データーの登録
        '　返      値：True - データー登録成功
        '                        False - データー登録失敗
        '　備      考：
        '-------------------------------------------------------------------------------
        Dim dr As DataRow
        Dim dtst As New DataSet
        Dim sqlAdp As OleDbDataAdapter
        Dim sqlCmdBld As OleDbCommandBuilder
        Dim tbl As New DataTable
        ' Captured once on entry and used as CreateDateTime, so the stored time is the call time
        ' rather than the time of the database write.
        Dim datCurrent As Date = Now

        Try
            sqlAdp = New OleDbDataAdapter(SelectSQL, sqlConn)
            ' Fill supplies the table schema that NewRow needs. Existing rows are loaded too but
            ' stay unchanged, so Update sends only the new row.
            sqlAdp.Fill(dtst, TBL_NAME)
            tbl = dtst.Tables(TBL_NAME)
            ' ID is left unset, so its value comes from the database. Unlike InsertRecord, a
            ' Nothing field here is stored as DBNull by the DataRow.
            dr = tbl.NewRow
            dr("LastName") = tData.LastName
            dr("FirstName") = tData.FirstName
            dr("Address") = tData.Address
            dr("Phone") = tData.Phone
            dr("Email") = tData.Email
            dr("CompanyName") = tData.CompanyName
            dr("CreateDateTime") = datCurrent
            tbl.Rows.Add(dr)
            sqlCmdBld = New OleDbCommandBuilder(sqlAdp)
            ' Only the Added row is sent, through the INSERT the builder generates. tData is ByRef
            ' but is not changed.
            sqlAdp.Update(dtst, TBL_NAME)

        Catch ex As Exception
            '失敗処理
            sErr = ex.Message
            WriteLogFile("Err:Hospital:PutData:" & ex.Message)
            Return False

        Finally
            dtst.Dispose()
        End Try

        Return True

    End Function

End Class
