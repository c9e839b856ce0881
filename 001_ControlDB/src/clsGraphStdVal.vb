' Reads and writes the GraphStdVal table over an OleDb connection that the caller assigns through
' sqlCn, offering two ways of access that share that connection. For reading row by row,
' CreateRecordSet opens a data reader, Read advances it, the read-only column properties pull
' values from the current row, and CloseReader releases it; HasRows and FieldCount report on the
' same reader. For whole-record work, GetData copies the table's rows into a tGraphStdVal, PutData
' appends a row through a data adapter, and InsertRecord, UpdateRecord and DeleteRecord send SQL
' text directly. Each Function catches errors from its database calls, puts the exception message
' in sErr, passes it to WriteLogFile and returns False.
Option Explicit On 

Imports System
Imports System.Data
Imports System.Data.OleDb
Imports ADODB

Public Class clsGraphStdVal


    ''' <summary>
    ''' Holds one row of GraphStdVal as plain values, with one field per table column; being a value
    ''' type, it reaches InsertRecord and UpdateRecord as a copy, while GetData fills the caller's
    ''' own instance through a ByRef parameter.
    ''' </summary>
    Public Structure tGraphStdVal
        Public BpLo As Integer                         '血圧下限
        Public BpHi As Integer                         '血圧上限
        Public PulLo As Integer                        '脈拍下限
        Public PulHi As Integer                        '脈拍上限
        Public DpLo As Integer                         '差圧下限
        Public DpHi As Integer                         '差圧上限
        Public TmHi As Integer                         '体温上限
        Public TmHiHome As Integer
        Public ModeKorO As Integer
        Public HpAIS As Integer
        Public HpAID As Integer
        Public HpSIS As Integer
        Public HpSID As Integer
        Public HoAIS As Integer
        Public HoAID As Integer
        Public HoSIS As Integer
        Public HoSID As Integer
        Public PrnDatalist As Boolean
        Public PrnCorrelation As Boolean
        Public PrnHistogram As Boolean
        Public PrnCircadian As Boolean
        Public PrnHBI As Boolean
        Public PrnAve As Boolean
        Public PrnDP As Boolean
        Public PrnMini As Boolean
        Public PrBpPulLo As Integer
        Public PrBpPulHi As Integer
        Public PrDPLo As Integer
        Public PrDPHi As Integer
        Public PrTmHi As Integer
        ''' <summary>
        ''' Only GetData fills these two fields. InsertRecord leaves both columns out, UpdateRecord
        ''' writes the current time as UpdateDateTime, and PutData stamps both with its own time, so
        ''' values a caller sets here are never stored.
        ''' </summary>
        Public CreateDateTime As Date                  '生成日時
        Public UpdateDateTime As Date                  '修正日時
    End Structure

    '**************************************************
    Private Const SelectSQL As String = "SELECT * FROM GraphStdVal"
    ''' <summary>
    ''' Carries no WHERE clause, so DeleteRecord removes every row in the table.
    ''' </summary>
    Private Const DeleteSQL As String = "DELETE FROM GraphStdVal"
    ''' <summary>
    ''' Names 30 columns, in the same order in which InsertRecord appends its 30 values; the text
    ''' stops after VALUES ( so that the values and the closing parenthesis can be added there. The
    ''' two date columns are not listed, so an insert through this text never sets them.
    ''' </summary>
    Private Const InsertSQL As String = _
            "INSERT INTO GraphStdVal " & _
            "(BpLo,BpHi,PulLo,PulHi,DpLo,DpHi,TmHi,TmHiHome," & _
            "ModeKorO,HpAIS,HpAID,HpSIS,HpSID,HoAIS,HoAID,HoSIS,HoSID," & _
            "PrnDatalist,PrnCorrelation,PrnHistogram,PrnCircadian,PrnHBI,PrnAve,PrnDP,PrnMini," & _
            "PrBpPulLo,PrBpPulHi,PrDPLo,PrDPHi,PrTmHi) " & _
            "VALUES ("
    Private Const UpdateSQL As String = "UPDATE GraphStdVal SET "
    '*************************************************************
    Private Const TBL_NAME As String = "GraphStdVal"
    ''' <summary>
    ''' Shared by every query in the class and replaced through sqlCn. No method here opens or
    ''' closes it: ExecuteReader and ExecuteNonQuery need it already open, while the adapter's Fill
    ''' and Update open a closed connection themselves and close it again afterwards.
    ''' </summary>
    Private sqlConn As New OleDbConnection                  ' 接続状態
    ''' <summary>
    ''' The single reader that CreateRecordSet opens and that Read, CloseReader, HasRows, FieldCount
    ''' and the column properties all use; it stays Nothing until CreateRecordSet succeeds, so those
    ''' members fail before that call.
    ''' </summary>
    Private sqlDr As OleDbDataReader                        ' データリーダー

    '**************************************************
    '　血圧下限
    '--------------------------------------------------
    Public ReadOnly Property BpLo() As Integer
        Get
            ' Each column property reads the named column of the reader's current row, so it is
            ' valid only after CreateRecordSet and a Read that returned True. The value is first
            ' joined to an empty string and then converted: a stored 120 becomes "120" and then
            ' 120, while a Null column becomes an empty string, which CInt rejects with an
            ' exception.
            BpLo = CInt("" & sqlDr.Item("BpLo"))
        End Get
    End Property
    '**************************************************
    '　血圧上限
    '--------------------------------------------------
    Public ReadOnly Property BpHi() As Integer
        Get
            BpHi = CInt("" & sqlDr.Item("BpHi"))
        End Get
    End Property
    '**************************************************
    '　脈拍下限
    '--------------------------------------------------
    Public ReadOnly Property PulLo() As Integer
        Get
            PulLo = CInt("" & sqlDr.Item("PulLo"))
        End Get
    End Property
    '**************************************************
    '　脈拍上限
    '--------------------------------------------------
    Public ReadOnly Property PulHi() As Integer
        Get
            PulHi = CInt("" & sqlDr.Item("PulHi"))
        End Get
    End Property
    '**************************************************
    '　差圧下限
    '--------------------------------------------------
    Public ReadOnly Property DpLo() As Integer
        Get
            DpLo = CInt("" & sqlDr.Item("DpLo"))
        End Get
    End Property
    '**************************************************
    '　差圧上限
    '--------------------------------------------------
    Public ReadOnly Property DpHi() As Integer
        Get
            DpHi = CInt("" & sqlDr.Item("DpHi"))
        End Get
    End Property
    '**************************************************
    '　体温上限
    '--------------------------------------------------
    Public ReadOnly Property TmHi() As Integer
        Get
            TmHi = CInt("" & sqlDr.Item("TmHi"))
        End Get
    End Property
    '**************************************************
    '--------------------------------------------------
    Public ReadOnly Property TmHiHome() As Integer
        Get
            ' Same pattern as the properties above; nothing is cached, so each get looks the
            ' column up by name again in the open reader.
            TmHiHome = CInt("" & sqlDr.Item("TmHiHome"))
        End Get
    End Property
    '**************************************************
    '--------------------------------------------------
    Public ReadOnly Property ModeKorO() As Integer
        Get
            ModeKorO = CInt("" & sqlDr.Item("ModeKorO"))
        End Get
    End Property
    '**************************************************
    '--------------------------------------------------
    Public ReadOnly Property HpAIS() As Integer
        Get
            HpAIS = CInt("" & sqlDr.Item("HpAIS"))
        End Get
    End Property
    '**************************************************
    '--------------------------------------------------
    Public ReadOnly Property HpAID() As Integer
        Get
            HpAID = CInt("" & sqlDr.Item("HpAID"))
        End Get
    End Property
    '**************************************************
    '--------------------------------------------------
    Public ReadOnly Property HpSIS() As Integer
        Get
            HpSIS = CInt("" & sqlDr.Item("HpSIS"))
        End Get
    End Property
    '**************************************************
    '--------------------------------------------------
    Public ReadOnly Property HpSID() As Integer
        Get
            HpSID = CInt("" & sqlDr.Item("HpSID"))
        End Get
    End Property
    '**************************************************
    '--------------------------------------------------
    Public ReadOnly Property HoAIS() As Integer
        Get
            HoAIS = CInt("" & sqlDr.Item("HoAIS"))
        End Get
    End Property
    '**************************************************
    '--------------------------------------------------
    Public ReadOnly Property HoAID() As Integer
        Get
            HoAID = CInt("" & sqlDr.Item("HoAID"))
        End Get
    End Property
    '**************************************************
    '--------------------------------------------------
    Public ReadOnly Property HoSIS() As Integer
        Get
            HoSIS = CInt("" & sqlDr.Item("HoSIS"))
        End Get
    End Property
    '**************************************************
    '--------------------------------------------------
    Public ReadOnly Property HoSID() As Integer
        Get
            HoSID = CInt("" & sqlDr.Item("HoSID"))
        End Get
    End Property
    '**************************************************
    '--------------------------------------------------
    Public ReadOnly Property PrnDatalist() As Boolean
        Get
            ' Boolean columns go through the same string step: a True value becomes the text
            ' "True", which CBool turns back into True, and numeric text also converts, with "0"
            ' giving False and any other number True; an empty string from a Null column throws.
            PrnDatalist = CBool("" & sqlDr.Item("PrnDatalist"))
        End Get
    End Property
    '**************************************************
    '--------------------------------------------------
    Public ReadOnly Property PrnCorrelation() As Boolean
        Get
            PrnCorrelation = CBool("" & sqlDr.Item("PrnCorrelation"))
        End Get
    End Property
    '**************************************************
    '--------------------------------------------------
    Public ReadOnly Property PrnHistogram() As Boolean
        Get
            PrnHistogram = CBool("" & sqlDr.Item("PrnHistogram"))
        End Get
    End Property
    '**************************************************
    '--------------------------------------------------
    Public ReadOnly Property PrnCircadian() As Boolean
        Get
            PrnCircadian = CBool("" & sqlDr.Item("PrnCircadian"))
        End Get
    End Property
    '**************************************************
    '--------------------------------------------------
    Public ReadOnly Property PrnHBI() As Boolean
        Get
            PrnHBI = CBool("" & sqlDr.Item("PrnHBI"))
        End Get
    End Property
    '**************************************************
    '--------------------------------------------------
    Public ReadOnly Property PrnAve() As Boolean
        Get
            PrnAve = CBool("" & sqlDr.Item("PrnAve"))
        End Get
    End Property
    '**************************************************
    '--------------------------------------------------
    Public ReadOnly Property PrnDP() As Boolean
        Get
            PrnDP = CBool("" & sqlDr.Item("PrnDP"))
        End Get
    End Property
    '**************************************************
    '--------------------------------------------------
    Public ReadOnly Property PrnMini() As Boolean
        Get
            PrnMini = CBool("" & sqlDr.Item("PrnMini"))
        End Get
    End Property
    '**************************************************
    '--------------------------------------------------
    Public ReadOnly Property PrBpPulLo() As Integer
        Get
            ' The Pr columns are read as integers in the same way as the limits above; text that
            ' is not numeric, or a number outside the Integer range, makes CInt throw, and
            ' fractional text is rounded to an integer.
            PrBpPulLo = CInt("" & sqlDr.Item("PrBpPulLo"))
        End Get
    End Property
    '**************************************************
    '--------------------------------------------------
    Public ReadOnly Property PrBpPulHi() As Integer
        Get
            PrBpPulHi = CInt("" & sqlDr.Item("PrBpPulHi"))
        End Get
    End Property
    '**************************************************
    '--------------------------------------------------
    Public ReadOnly Property PrDPLo() As Integer
        Get
            PrDPLo = CInt("" & sqlDr.Item("PrDPLo"))
        End Get
    End Property
    '**************************************************
    '--------------------------------------------------
    Public ReadOnly Property PrDPHi() As Integer
        Get
            PrDPHi = CInt("" & sqlDr.Item("PrDPHi"))
        End Get
    End Property
    '**************************************************
    '--------------------------------------------------
    Public ReadOnly Property PrTmHi() As Integer
        Get
            PrTmHi = CInt("" & sqlDr.Item("PrTmHi"))
        End Get
    End Property

    '**************************************************
    '　生成日時
    '--------------------------------------------------
    Public ReadOnly Property CreateDateTime() As Date
        Get
            ' The date passes through its string form and back, so CDate parses it with the
            ' current culture's date rules; a Null column gives an empty string and throws.
            CreateDateTime = CDate("" & sqlDr.Item("CreateDateTime"))
        End Get
    End Property
    '**************************************************
    '　修正日時
    '--------------------------------------------------
    Public ReadOnly Property UpdateDateTime() As Date
        Get
            UpdateDateTime = CDate("" & sqlDr.Item("UpdateDateTime"))
        End Get
    End Property
    '**************************************************
    '  関数名 : sqlCn
    '--------------------------------------------------
    Friend WriteOnly Property sqlCn() As System.Data.OleDb.OleDbConnection
        Set(ByVal Value As System.Data.OleDb.OleDbConnection)
            ' Every command and adapter in the class takes whichever connection sqlConn holds at
            ' the moment it is built, so this must be assigned before any query method is called.
            sqlConn = Value
        End Set
    End Property
    '**************************************************
    '  関数名 : FieldCount
    '--------------------------------------------------
    Public ReadOnly Property FieldCount() As Integer
        Get
            ' Reports the number of columns returned by SELECT *, that is, the table's column
            ' count; it needs a reader created by CreateRecordSet.
            FieldCount = sqlDr.FieldCount
        End Get
    End Property
    '**************************************************
    '  関数名 : HasRows
    '--------------------------------------------------
    Public ReadOnly Property HasRows() As Boolean
        Get
            ' A closed reader answers False here without being asked, because HasRows on a closed
            ' data reader throws; after CloseReader this reports False even if the query had found
            ' rows.
            If sqlDr.IsClosed Then
                HasRows = False
            Else
                HasRows = sqlDr.HasRows
            End If
        End Get
    End Property

    '**************************************************
    '  関数名 : CreateRecordSet
    '  機能　 : レコードセットの生成
    '--------------------------------------------------
    Public Function CreateRecordSet(Optional ByVal sCondition As String = "", _
                                    Optional ByRef sErr As String = "") As Boolean
        ' The caller's condition is appended after a space, so it must be a complete clause such
        ' as a WHERE or ORDER BY part; an empty condition selects every row. The reader is kept in
        ' sqlDr and left open for Read and the column properties until CloseReader.
        Dim objCom As OleDbCommand
        Try
            objCom = New OleDbCommand(SelectSQL & " " & sCondition, sqlConn)
            sqlDr = objCom.ExecuteReader
            Return True
        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:GraphStdVal:CreateRecordSet:" & ex.Message)
            Return False
        Finally
            ' objCom stays Nothing if the constructor threw, hence the check; Finally also runs
            ' after Return True, so the command is disposed on both paths while the reader it
            ' produced stays referenced in sqlDr.
            If Not IsNothing(objCom) Then
                objCom.Dispose()
            End If
        End Try
    End Function

    '**************************************************
    '  関数名 : CloseReader
    '  機能　 : レコードセットを閉じる
    '  返り値 : True/False
    '--------------------------------------------------
    Public Function CloseReader(Optional ByRef sErr As String = "") As Boolean
        Try
            ' Returns False with a message if CreateRecordSet never succeeded and sqlDr is still
            ' Nothing.
            sqlDr.Close()
        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:GraphStdVal:CloseReader:" & ex.Message)
            Return False
        End Try
        Return True
    End Function

    '**************************************************
    '  関数名 : Read
    '  機能　 : レコードセットから読み込み
    '  返り値 : True/False
    '--------------------------------------------------
    Public Function Read(Optional ByRef sErr As String = "") As Boolean
        Try
            ' False has two meanings here: the reader has moved past its last row, or an error
            ' occurred. Only the error case sets sErr and writes a log entry, so a caller that
            ' needs to tell them apart must check sErr.
            Read = sqlDr.Read
        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:GraphStdVal:Read:" & ex.Message)
            Return False
        End Try
    End Function

    '**************************************************
    '  関数名 : InsertRecord
    '  機能　 : データ追加
    '  返り値 : True/False
    '--------------------------------------------------
    Public Function InsertRecord(ByVal tData As tGraphStdVal, Optional ByRef sErr As String = "") As Boolean
        Dim objCom As OleDbCommand
        Dim strSQL As String

        Console.WriteLine("InsertRecord()")
        Try
            ' The 30 values are joined straight onto InsertSQL in its column order, with no
            ' separator written here; whatever ChgObjToSqlStr returns for each field goes into the
            ' statement text unchanged.
            strSQL = InsertSQL & _
                        ChgObjToSqlStr(tData.BpLo) & _
                        ChgObjToSqlStr(tData.BpHi) & _
                        ChgObjToSqlStr(tData.PulLo) & _
                        ChgObjToSqlStr(tData.PulHi) & _
                        ChgObjToSqlStr(tData.DpLo) & _
                        ChgObjToSqlStr(tData.DpHi) & _
                        ChgObjToSqlStr(tData.TmHi) & _
                        ChgObjToSqlStr(tData.TmHiHome) & _
                        ChgObjToSqlStr(tData.ModeKorO) & _
                        ChgObjToSqlStr(tData.HpAIS) & _
                        ChgObjToSqlStr(tData.HpAID) & _
                        ChgObjToSqlStr(tData.HpSIS) & _
                        ChgObjToSqlStr(tData.HpSID) & _
                        ChgObjToSqlStr(tData.HoAIS) & _
                        ChgObjToSqlStr(tData.HoAID) & _
                        ChgObjToSqlStr(tData.HoSIS) & _
                        ChgObjToSqlStr(tData.HoSID) & _
                        ChgObjToSqlStr(tData.PrnDatalist) & _
                        ChgObjToSqlStr(tData.PrnCorrelation) & _
                        ChgObjToSqlStr(tData.PrnHistogram) & _
                        ChgObjToSqlStr(tData.PrnCircadian) & _
                        ChgObjToSqlStr(tData.PrnHBI) & _
                        ChgObjToSqlStr(tData.PrnAve) & _
                        ChgObjToSqlStr(tData.PrnDP) & _
                        ChgObjToSqlStr(tData.PrnMini) & _
                        ChgObjToSqlStr(tData.PrBpPulLo) & _
                        ChgObjToSqlStr(tData.PrBpPulHi) & _
                        ChgObjToSqlStr(tData.PrDPLo) & _
                        ChgObjToSqlStr(tData.PrDPHi) & _
                        ChgObjToSqlStr(tData.PrTmHi)
            ' If the assembled text ends in a comma, Mid overwrites that last character in place
            ' with a space before the parenthesis is closed, so text ending in "x," becomes "x "
            ' and then "x );".
            If Mid(strSQL, strSQL.Length, 1) = "," Then
                Mid(strSQL, strSQL.Length, 1) = " "
            End If
            strSQL += ");"
            objCom = New OleDbCommand(strSQL, sqlConn)
            ' Runs on sqlConn, which must already be open; the affected row count is ignored, so
            ' success means only that no exception was raised.
            objCom.ExecuteNonQuery()
        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:GraphStdVal:InsertRecord:" & ex.Message)
            Return False
        Finally
            If Not IsNothing(objCom) Then
                objCom.Dispose()
            End If
        End Try
        Return True
    End Function

    '**************************************************
    '  関数名 : DeleteRecord
    '  機能　 : データ削除
    '  返り値 : True/False
    '--------------------------------------------------
    Public Function DeleteRecord(Optional ByRef sErr As String = "") As Boolean
        Dim objCom As OleDbCommand
        Try
            ' No condition is added, so this clears every row of GraphStdVal in one statement; an
            ' empty table is not an error.
            objCom = New OleDbCommand(DeleteSQL, sqlConn)
            objCom.ExecuteNonQuery()
        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:GraphStdVal:DeleteRecord:" & ex.Message)
            Return False
        Finally
            If Not IsNothing(objCom) Then
                objCom.Dispose()
            End If
        End Try
        Return True
    End Function

    '**************************************************
    '  関数名 : UpdateRecord
    '  機能　 : データ更新
    '  返り値 : True/False
    '--------------------------------------------------
    Public Function UpdateRecord(ByVal tData As tGraphStdVal, Optional ByRef sErr As String = "") As Boolean
        Dim objCom As OleDbCommand
        Dim strSQL As String

        ' The statement has no WHERE clause, so every row in the table receives the same values.
        ' UpdateDateTime is taken from Now rather than from tData, and CreateDateTime is not
        ' touched, so each row keeps its stored creation time.
        strSQL = "UPDATE GraphStdVal SET " & _
                    "BpLo = " & ChgObjToSqlStr(tData.BpLo) & _
                    "BpHi =" & ChgObjToSqlStr(tData.BpHi) & _
                    "PulLo = " & ChgObjToSqlStr(tData.PulLo) & _
                    "PulHi = " & ChgObjToSqlStr(tData.PulHi) & _
                    "DpLo = " & ChgObjToSqlStr(tData.DpLo) & _
                    "DpHi = " & ChgObjToSqlStr(tData.DpHi) & _
                    "TmHi = " & ChgObjToSqlStr(tData.TmHi) & _
                    "TmHiHome = " & ChgObjToSqlStr(tData.TmHiHome) & _
                    "ModeKorO = " & ChgObjToSqlStr(tData.ModeKorO) & _
                    "HpAIS = " & ChgObjToSqlStr(tData.HpAIS) & _
                    "HpAID = " & ChgObjToSqlStr(tData.HpAID) & _
                    "HpSIS = " & ChgObjToSqlStr(tData.HpSIS) & _
                    "HpSID = " & ChgObjToSqlStr(tData.HpSID) & _
                    "HoAIS = " & ChgObjToSqlStr(tData.HoAIS) & _
                    "HoAID = " & ChgObjToSqlStr(tData.HoAID) & _
                    "HoSIS = " & ChgObjToSqlStr(tData.HoSIS) & _
                    "HoSID = " & ChgObjToSqlStr(tData.HoSID) & _
                    "PrnDatalist = " & ChgObjToSqlStr(tData.PrnDatalist) & _
                    "PrnCorrelation = " & ChgObjToSqlStr(tData.PrnCorrelation) & _
                    "PrnHistogram = " & ChgObjToSqlStr(tData.PrnHistogram) & _
                    "PrnCircadian = " & ChgObjToSqlStr(tData.PrnCircadian) & _
                    "PrnHBI = " & ChgObjToSqlStr(tData.PrnHBI) & _
                    "PrnAve = " & ChgObjToSqlStr(tData.PrnAve) & _
                    "PrnDP = " & ChgObjToSqlStr(tData.PrnDP) & _
                    "PrnMini = " & ChgObjToSqlStr(tData.PrnMini) & _
                    "PrBpPulLo = " & ChgObjToSqlStr(tData.PrBpPulLo) & _
                    "PrBpPulHi = " & ChgObjToSqlStr(tData.PrBpPulHi) & _
                    "PrDPLo = " & ChgObjToSqlStr(tData.PrDPLo) & _
                    "PrDPHi = " & ChgObjToSqlStr(tData.PrDPHi) & _
                    "PrTmHi = " & ChgObjToSqlStr(tData.PrTmHi) & _
                    "UpdateDateTime = " & ChgObjToSqlStr(Now)
        ' Same trailing-comma trim as in InsertRecord; here the last piece is the UpdateDateTime
        ' value, and no closing parenthesis is needed.
        If Mid(strSQL, strSQL.Length, 1) = "," Then
            Mid(strSQL, strSQL.Length, 1) = " "
        End If
        Try
            objCom = New OleDbCommand(strSQL, sqlConn)
            ' As in InsertRecord, the affected row count is not examined, so an update on an empty
            ' table touches no rows and still returns True.
            objCom.ExecuteNonQuery()
        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:GraphStdVal:UpdateRecord:" & ex.Message)
            Return False
        Finally
            If Not IsNothing(objCom) Then
                objCom.Dispose()
            End If
        End Try
        Return True
    End Function

    '**************************************************
    '  関数名 : GetData
    '  機能　 : データの取り出し
    '  返り値 : True/False
    '--------------------------------------------------
    Public Function GetData(ByRef tData As tGraphStdVal, _
                            ByRef lnCnt As Long, _
                            Optional ByRef sErr As String = "") As Boolean
        Dim objCmdBld As OleDbCommandBuilder
        Dim objAdapter As OleDbDataAdapter
        Dim dsData As New DataSet

        Dim dtTable As DataTable
        Dim drRow As DataRow
        Dim nCnt As Integer

        Try
            ' Fill reads the whole table into dsData under the name TBL_NAME and, if sqlConn was
            ' closed, opens it and closes it again itself.
            objAdapter = New OleDbDataAdapter(SelectSQL, sqlConn)
            objAdapter.Fill(dsData, TBL_NAME)
            objCmdBld = New OleDbCommandBuilder(objAdapter)

            ' レコードセットを取得
            '全てのレコードを走査(だぶり情報あり)
            With dsData.Tables(TBL_NAME)
                ' Every row overwrites all fields of tData, so after the loop it holds the last
                ' row in the order Fill returned them, while nCnt counts all rows: with 3 rows,
                ' lnCnt becomes 3 and tData carries only the third. With no rows, tData keeps
                ' whatever the caller passed in and lnCnt becomes 0.
                For Each drRow In .Rows
                    ' A Null or non-numeric column throws here and the method returns False;
                    ' fields already copied from this or earlier rows stay in tData, and lnCnt is
                    ' not assigned on that path.
                    tData.BpLo = CInt("" & drRow.Item("BpLo"))
                    tData.BpHi = CInt("" & drRow.Item("BpHi"))
                    tData.PulLo = CInt("" & drRow.Item("PulLo"))
                    tData.PulHi = CInt("" & drRow.Item("PulHi"))
                    tData.DpLo = CInt("" & drRow.Item("DpLo"))
                    tData.DpHi = CInt("" & drRow.Item("DpHi"))
                    tData.TmHi = CInt("" & drRow.Item("TmHi"))
                    tData.TmHiHome = CInt("" & drRow.Item("TmHiHome"))
                    tData.ModeKorO = CInt("" & drRow.Item("ModeKorO"))
                    tData.HpAIS = CInt("" & drRow.Item("HpAIS"))
                    tData.HpAID = CInt("" & drRow.Item("HpAID"))
                    tData.HpSIS = CInt("" & drRow.Item("HpSIS"))
                    tData.HpSID = CInt("" & drRow.Item("HpSID"))
                    tData.HoAIS = CInt("" & drRow.Item("HoAIS"))
                    tData.HoAID = CInt("" & drRow.Item("HoAID"))
                    tData.HoSIS = CInt("" & drRow.Item("HoSIS"))
                    tData.HoSID = CInt("" & drRow.Item("HoSID"))
                    tData.PrnDatalist = CBool("" & drRow.Item("PrnDatalist"))
                    tData.PrnCorrelation = CBool("" & drRow.Item("PrnCorrelation"))
                    tData.PrnHistogram = CBool("" & drRow.Item("PrnHistogram"))
                    tData.PrnCircadian = CBool("" & drRow.Item("PrnCircadian"))
                    tData.PrnHBI = CBool("" & drRow.Item("PrnHBI"))
                    tData.PrnAve = CBool("" & drRow.Item("PrnAve"))
                    tData.PrnDP = CBool("" & drRow.Item("PrnDP"))
                    tData.PrnMini = CBool("" & drRow.Item("PrnMini"))
                    tData.PrBpPulLo = CInt("" & drRow.Item("PrBpPulLo"))
                    tData.PrBpPulHi = CInt("" & drRow.Item("PrBpPulHi"))
                    tData.PrDPLo = CInt("" & drRow.Item("PrDPLo"))
                    tData.PrDPHi = CInt("" & drRow.Item("PrDPHi"))
                    tData.PrTmHi = CInt("" & drRow.Item("PrTmHi"))
                    tData.CreateDateTime = CDate("" & drRow.Item("CreateDateTime"))
                    tData.UpdateDateTime = CDate("" & drRow.Item("UpdateDateTime"))
                    nCnt += 1
                Next
            End With
        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:GraphStdVal:GetData:" & ex.Message)
            Return False
        Finally
            ' Runs on success and on failure alike; tData holds plain values, so nothing in it
            ' depends on the disposed DataSet.
            dsData.Dispose()
        End Try
        ' Reached only when the Try completed, so a failed call leaves the caller's lnCnt as it
        ' was.
        lnCnt = nCnt
        Return True
    End Function

    '**************************************************
    '  関数名 : PutData
    '  機能　 : データの書き込み
    '  返り値 : True/False
    '--------------------------------------------------
    Public Function PutData(ByRef tData As tGraphStdVal, _
                            Optional ByRef sErr As String = "") As Boolean
        ' tData is passed ByRef but only read; PutData never changes it.
        Dim dsData As New DataSet
        Dim dtTable As New DataTable()
        Dim drRow As DataRow
        Dim datNow As DateTime = Now
        Dim objAdapter As OleDbDataAdapter
        Dim objCmdBld As OleDbCommandBuilder

        Try
            ' All existing rows are loaded along with the schema; they stay Unchanged, so the
            ' later Update sends only the new row.
            objAdapter = New OleDbDataAdapter(SelectSQL, sqlConn)
            objAdapter.Fill(dsData, TBL_NAME)

            dtTable = dsData.Tables(TBL_NAME)
            ' NewRow takes its column layout from the table Fill built; any column not set below
            ' keeps the DataTable's default for it.
            drRow = dtTable.NewRow()

            drRow("BpLo") = tData.BpLo
            drRow("BpHi") = tData.BpHi
            drRow("PulLo") = tData.PulLo
            drRow("PulHi") = tData.PulHi
            drRow("DpLo") = tData.DpLo
            drRow("DpHi") = tData.DpHi
            drRow("TmHi") = tData.TmHi
            drRow("TmHiHome") = tData.TmHiHome
            drRow("ModeKorO") = tData.ModeKorO
            drRow("HpAIS") = tData.HpAIS
            drRow("HpAID") = tData.HpAID
            drRow("HpSIS") = tData.HpSIS
            drRow("HpSID") = tData.HpSID
            drRow("HoAIS") = tData.HoAIS
            drRow("HoAID") = tData.HoAID
            drRow("HoSIS") = tData.HoSIS
            drRow("HoSID") = tData.HoSID
            drRow("PrnDatalist") = tData.PrnDatalist
            drRow("PrnCorrelation") = tData.PrnCorrelation
            drRow("PrnHistogram") = tData.PrnHistogram
            drRow("PrnCircadian") = tData.PrnCircadian
            drRow("PrnHBI") = tData.PrnHBI
            drRow("PrnAve") = tData.PrnAve
            drRow("PrnDP") = tData.PrnDP
            drRow("PrnMini") = tData.PrnMini
            drRow("PrBpPulLo") = tData.PrBpPulLo
            drRow("PrBpPulHi") = tData.PrBpPulHi
            drRow("PrDPLo") = tData.PrDPLo
            drRow("PrDPHi") = tData.PrDPHi
            drRow("PrTmHi") = tData.PrTmHi
            ' Both stamps come from datNow, taken once at entry, so a new row's creation and
            ' update times are identical; the two date fields of tData are not used.
            drRow("CreateDateTime") = datNow
            drRow("UpdateDateTime") = datNow

            ' Adding marks the row as Added, which is what makes Update issue an INSERT for it.
            dtTable.Rows.Add(drRow)

            ' The builder derives the adapter's missing commands from its SELECT text and supplies
            ' them during Update; without it Update would have no insert command for the added row
            ' and would throw.
            objCmdBld = New OleDbCommandBuilder(objAdapter)
            ' Only the added row is sent; if the insert fails, the exception is caught below and
            ' the method returns False with nothing written.
            objAdapter.Update(dsData, TBL_NAME)
        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:GraphStdVal:PutData:" & ex.Message)
            Return False
        Finally
            dsData.Dispose()
        End Try
        Return True
    End Function
End Class
