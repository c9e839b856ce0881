Option Explicit On

''' <summary>
''' Wraps the LoginUser table over an OleDb connection. The caller assigns the connection through
''' sqlCn, calls CreateRecordSet to open a reader, then calls Read and uses the read-only properties
''' for each row, and finally calls CloseReader. InsertRecord, DeleteRecord, UpdateRecord and
''' GetData each run their own command or adapter and do not use the shared reader.
''' </summary>
Public Class clsLoginUser
    Private Const SelectSQL As String = "SELECT * FROM LoginUser "
    Private Const DeleteSQL As String = "DELETE FROM LoginUser "
    Private Const InsertSQL As String = "INSERT INTO LoginUser (UserName, UserPassword, Authority) VALUES ("
    Private Const UpdateSQL As String = "UPDATE LoginUser SET "

    Private Const TBL_NAME As String = "LoginUser"

    ''' <summary>
    ''' No method here opens or closes this connection, so sqlCn must supply one that is already
    ''' open before any query runs.
    ''' </summary>
    Private sqlConn As New OleDb.OleDbConnection
    ''' <summary>
    ''' Stays Nothing until CreateRecordSet succeeds. The row properties, FieldCount and HasRows do
    ''' not catch errors, so calling them before that throws, while Read catches the error and
    ''' returns False.
    ''' </summary>
    Private sqlDr As OleDb.OleDbDataReader

    ''' <summary>
    ''' Holds a copy of one LoginUser row, filled by GetData.
    ''' </summary>
    Structure tLoginUser
        Dim ID As Long                      'ID                             ID - Long Integer, 8 byte
        Dim UserName As String              'ログインユーザー名             UserName - String
        Dim UserPassword As String          'パスワード（空白なし６バイト） UserPassword - String
        Dim Authority As Integer            '権限                           Authority - Integer,2 byte
        Dim Hide As Boolean
        Dim LastLoginDateTime As Date       '最終ログイン時刻               LastLoginDateTime - DateTime
        Dim LastLogoutDateTime As Date      '最終ログアウト時刻             LastLogoutDateTime - DateTime

        Dim Reserve As String               '予備                           Reserve - String
        Dim CreateDateTime As Date          '生成日時                       CreateDateTime - DateTime
    End Structure

    Readonly Property ID() As Long
        Get
            ' Concatenating with vbNullString turns a database NULL into an empty string. String
            ' fields therefore read NULL as "", but CLng, CInt, CBool and CDate of "" throw.
            ID = CLng(vbNullString & sqlDr("ID"))
        End Get
    End Property

    Readonly Property UserName() As String
        Get
            UserName = CStr(vbNullString & sqlDr("UserName"))
        End Get
    End Property

    Readonly Property UserPassword() As String
        Get
            UserPassword = CStr(vbNullString & sqlDr("UserPassword"))
        End Get
    End Property

    Readonly Property Authority() As Integer
        Get
            Authority = CInt(vbNullString & sqlDr("Authority"))
        End Get
    End Property

    Readonly Property Hide() As Boolean
        Get
            Hide = CBool(vbNullString & sqlDr("Hide"))
        End Get
    End Property

    Readonly Property LastLoginDateTime() As Date
        Get
            ' When the column is NULL the assignment is skipped, so the getter returns the default
            ' Date value instead of throwing.
            If Not IsDBNull(sqlDr("LastLoginDateTime")) Then
                LastLoginDateTime = CDate(sqlDr("LastLoginDateTime"))
            End If
        End Get
    End Property

    Readonly Property LastLogoutDateTime() As Date
        Get
            If Not IsDBNull(sqlDr("LastLogoutDateTime")) Then
                LastLogoutDateTime = CDate(sqlDr("LastLogoutDateTime"))
            End If
        End Get
    End Property

    Readonly Property Reserve() As String
        Get
            Reserve = CStr(vbNullString & sqlDr("Reserve"))
        End Get
    End Property

    Readonly Property CreateDateTime() As Date
        Get
            ' Unlike the two time stamps above, there is no NULL check here, so a NULL
            ' CreateDateTime throws.
            CreateDateTime = CDate(vbNullString & sqlDr("CreateDateTime"))
        End Get
    End Property

    'データベースとの接続を行います。
    Friend WriteOnly Property sqlCn() As OleDb.OleDbConnection
        Set(ByVal Value As OleDb.OleDbConnection)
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
            ' A reader that was closed by CloseReader reports False instead of throwing.
            If sqlDr.IsClosed = True Then
                HasRows = False
            Else
                HasRows = sqlDr.HasRows
            End If
        End Get
    End Property


    Public Function CreateRecordSet(Optional ByVal sCondition As String = "", _
        Optional ByRef sErr As String = "") As Boolean

        Dim sqlComm As OleDb.OleDbCommand

        Try
            ' sCondition is appended as raw SQL text. For example, "WHERE Authority >= 20" gives
            ' "SELECT * FROM LoginUser  WHERE Authority >= 20", and an empty condition selects
            ' every row.
            sqlComm = New OleDb.OleDbCommand(SelectSQL & " " & sCondition, sqlConn)
            ' The reader stays open in sqlDr after the command is disposed, and it remains in use
            ' until CloseReader.
            sqlDr = sqlComm.ExecuteReader()
        Catch Exc As Exception
            sErr = Exc.Message
            WriteLogFile("Err:LoginUser:CloseReader:" & Exc.Message)
            Return False
        Finally
            If IsNothing(sqlComm) = False Then
                sqlComm.Dispose()
            End If
        End Try
        Return True
    End Function


    Public Function CloseReader(Optional ByRef sErr As String = "") As Boolean
        Try
            sqlDr.Close()
        Catch Exc As Exception
            sErr = Exc.Message
            WriteLogFile("Err:LoginUser:CloseReader:" & Exc.Message)
            Return False
        End Try
        Return True
    End Function

    Public Function Read(Optional ByRef sErr As String = "") As Boolean
        Try
            ' Returns False both at the end of the rows and on an error, so callers tell the two
            ' apart by whether sErr was filled.
            Return sqlDr.Read()
        Catch Exc As Exception
            sErr = Exc.Message
            WriteLogFile("Err:LoginUser:Read:" & Exc.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' UserName and UserPassword are trimmed and bound as parameters, while Authority is written
    ''' into the SQL text. The statement sets no other columns.
    ''' </summary>
    Public Function InsertRecord(ByVal sUserName As String, _
                                ByVal sUserPassword As String, _
                                ByVal nAuthority As Integer, _
                                Optional ByRef sErr As String = "") As Boolean

        Dim sSQL As String
        Dim sqlComm As OleDb.OleDbCommand

        Try
            ' For example, nAuthority 20 gives "... VALUES (?, ?, 20);". OleDb binds the two ?
            ' markers by position, so the parameter names are only labels.
            sSQL = "INSERT INTO LoginUser (UserName, UserPassword, Authority) VALUES (?, ?, " & _
                                         nAuthority.ToString & ");"
            sqlComm = New OleDb.OleDbCommand(sSQL, sqlConn)
            sqlComm.Parameters.AddWithValue("@UserName", sUserName.Trim())
            sqlComm.Parameters.AddWithValue("@UserPassword", sUserPassword.Trim())
            sqlComm.ExecuteNonQuery()
        Catch Exc As Exception
            sErr = Exc.Message
            WriteLogFile("Err:LoginUser:InsertRecord:" & Exc.Message)
            Return False
        Finally
            If IsNothing(sqlComm) = False Then
                sqlComm.Dispose()
            End If
        End Try
        Return True
    End Function

    Public Function DeleteRecord(Optional ByVal sUserName As String = "", Optional ByRef sErr As String = "") As Boolean
        Dim sSQL As String
        Dim sqlComm As OleDb.OleDbCommand

        Try
            ' A blank or whitespace-only name leaves out the WHERE clause and deletes every row. A
            ' Nothing name throws on Trim, which the Catch turns into a False return.
            If sUserName.Trim() = vbNullString Then
                sSQL = DeleteSQL
            Else
                sSQL = "DELETE FROM LoginUser " & " WHERE UserName = ?"
            End If

            sqlComm = New OleDb.OleDbCommand(sSQL, sqlConn)
            ' The parameter is added only in the WHERE case, so the number of parameters always
            ' matches the number of ? markers.
            If sUserName.Trim() <> vbNullString Then
                sqlComm.Parameters.AddWithValue("@UserName", sUserName.Trim())
            End If
            sqlComm.ExecuteNonQuery()
        Catch Exc As Exception
            sErr = Exc.Message
            WriteLogFile("Err:LoginUser:DeleteRecord:" & Exc.Message)
            Return False
        Finally
            If IsNothing(sqlComm) = False Then
                sqlComm.Dispose()
            End If
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Any field passed as an empty string is left unchanged, so this method cannot set a column to
    ''' empty. When validation fails it returns False without setting sErr or writing a log entry.
    ''' </summary>
    Public Function UpdateRecord(ByVal sUserName As String, _
                                Optional ByVal sUserPassword As String = "", _
                                Optional ByVal sAuthority As String = "", _
                                Optional ByVal sLastLoginDateTime As String = "", _
                                Optional ByVal sLastLogoutDateTime As String = "", _
                                Optional ByVal sReserve As String = "", _
                                Optional ByRef sErr As String = "") As Boolean
        Dim sSQL As String
        Dim sqlComm As OleDb.OleDbCommand
        Dim sParams As New List(Of Object)

        'Check Field
        'Authority
        If sAuthority <> vbNullString Then
            ' Authority is accepted only when Val gives a number from 10 to 39. For example, "25"
            ' passes, while "40" and "abc" (which Val reads as 0) are rejected.
            If Val(sAuthority) < 10 Then
                Return False
            End If
            If Val(sAuthority) >= 40 Then
                Return False
            End If
        End If

        '最終ログイン時刻               LastLoginDateTime - DateTime
        If sLastLoginDateTime <> vbNullString Then
            ' Checking IsDate here means the CDate calls below do not throw.
            If Not IsDate(sLastLoginDateTime) Then
                Return False
            End If
        End If

        '最終ログアウト時刻             LastLogoutDateTime - DateTime
        If sLastLogoutDateTime <> vbNullString Then
            If Not IsDate(sLastLogoutDateTime) Then
                Return False
            End If
        End If

        'SQLの作成
        sSQL = UpdateSQL
        ' Each non-empty field appends "column = ?," and adds its value to sParams in the same
        ' order, because OleDb matches ? markers by position. Authority is bound as text.
        If sUserPassword <> vbNullString Then
            sSQL = sSQL & " UserPassword = ?,"
            sParams.Add(sUserPassword.Trim)
        End If
        If sAuthority <> vbNullString Then
            sSQL = sSQL & " Authority = ?,"
            sParams.Add(sAuthority.Trim)
        End If

        If sLastLoginDateTime <> vbNullString Then
            sSQL = sSQL & " LastLoginDateTime = ?,"
            sParams.Add(CDate(sLastLoginDateTime.Trim))
        End If

        If sLastLogoutDateTime <> vbNullString Then
            sSQL = sSQL & " LastLogoutDateTime = ?,"
            sParams.Add(CDate(sLastLogoutDateTime.Trim))
        End If

        If sReserve <> vbNullString Then
            sSQL = sSQL & " Reserve = ?,"
            sParams.Add(sReserve.Trim)
        End If

        ' Replaces the last trailing comma with a space. For example, with only a password given,
        ' "UPDATE LoginUser SET  UserPassword = ?," becomes "... = ? ". If no field is given there
        ' are no assignments, the database rejects the statement, and False is returned with sErr
        ' set.
        If Mid(sSQL, sSQL.Length, 1) = "," Then
            Mid(sSQL, sSQL.Length, 1) = " "
        End If

        sSQL = sSQL & " WHERE UserName = ?"
        ' The UserName value is added last to match the final ? in the WHERE clause. Nothing binds
        ' as "", and the name is not trimmed, unlike the other values.
        sParams.Add(If(sUserName, ""))

        Try
            sqlComm = New OleDb.OleDbCommand(sSQL, sqlConn)
            For nIdx As Integer = 0 To sParams.Count - 1
                ' The names @p0, @p1 and so on are only labels, because the values bind in list
                ' order.
                sqlComm.Parameters.AddWithValue("@p" & nIdx.ToString, sParams(nIdx))
            Next
            sqlComm.ExecuteNonQuery()
        Catch Exc As Exception
            sErr = Exc.Message
            WriteLogFile("Err:LoginUser:UpdateRecord:" & Exc.Message)
            Return False
        Finally
            If IsNothing(sqlComm) = False Then
                sqlComm.Dispose()
            End If
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Loads the whole result of sCondition into a DataSet and copies every row into tData, with
    ''' lnCnt giving the number of rows copied.
    ''' </summary>
    Public Function GetData(ByVal sCondition As String, _
                            ByRef tData() As tLoginUser, _
                            ByRef lnCnt As Long, _
                            Optional ByRef sErr As String = "") As Boolean
        Dim DataAdapter As OleDb.OleDbDataAdapter
        Dim CB As OleDb.OleDbCommandBuilder
        Dim DtSet As New DataSet
        Dim dr As DataRow
        Dim Enm As IEnumerator
        Dim i As Integer

        Try
            DataAdapter = New OleDb.OleDbDataAdapter(SelectSQL & " " & sCondition, sqlConn)
            DataAdapter.Fill(DtSet, TBL_NAME)
            CB = New OleDb.OleDbCommandBuilder(DataAdapter)

            Enm = DtSet.Tables(TBL_NAME).Rows.GetEnumerator
            Try
                While Enm.MoveNext
                    dr = CType(Enm.Current, DataRow)

                    ' The array grows by one element per row, so three rows give lengths 1, 2 and
                    ' 3 and lnCnt becomes 3. The first ReDim also cuts a larger incoming array
                    ' down, but when there are no rows tData is left exactly as the caller passed
                    ' it.
                    ReDim Preserve tData(i)
                    With tData(i)
                        .ID = CLng(vbNullString & dr("ID"))
                        .UserName = CStr(vbNullString & dr("UserName"))
                        .UserPassword = CStr(vbNullString & dr("UserPassword"))
                        .Authority = CInt(vbNullString & dr("Authority"))
                        .Hide = CBool(vbNullString & dr("Hide"))
                        ' The same NULL rules as the reader properties apply here. NULL time
                        ' stamps keep the structure's default Date, while a NULL CreateDateTime
                        ' throws.
                        If Not IsDBNull(dr("LastLoginDateTime")) Then
                            .LastLoginDateTime = CDate(dr("LastLoginDateTime"))
                        End If
                        If Not IsDBNull(dr("LastLogoutDateTime")) Then
                            .LastLogoutDateTime = CDate(dr("LastLogoutDateTime"))
                        End If

                        .Reserve = CStr(vbNullString & dr("Reserve"))
                        .CreateDateTime = CDate(vbNullString & dr("CreateDateTime"))
                    End With

                    i = i + 1
                End While
            Finally
                If TypeOf Enm Is IDisposable Then
                    CType(Enm, IDisposable).Dispose()
                End If
            End Try
        Catch Exc As Exception
            sErr = Exc.Message
            WriteLogFile("Err:LoginUser:GetData:" & Exc.Message)
            Return False
        Finally
            ' It is fine to dispose the DataSet on both paths, because every row has already been
            ' copied into tData.
            DtSet.Dispose()
        End Try

        ' lnCnt is set only on success. After an error tData may hold a partial copy while lnCnt
        ' is left unchanged.
        lnCnt = i

        Return True
    End Function

End Class
