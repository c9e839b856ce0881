' Reads and writes the UserMode table through an OleDb connection assigned with sqlCn, and
' SingleUserMode is the only column it writes. Reading uses one shared reader: CreateRecordSet
' opens it into sqlDr, Read moves to the next row, the ID, SingleUserMode and CreateDateTime
' properties convert the current row's values, and CloseReader ends it. InsertRecord, UpdateRecord
' and DeleteRecord each build a literal SQL statement and run it once. On failure each method
' returns False, puts the exception message in sErr and logs it instead of throwing.
Imports System.Data.OleDb


Public Class clsUserMode

    Private Const SelectSQL As String = "SELECT * FROM UserMode "
    Private Const DeleteSQL As String = "DELETE FROM UserMode "
    Private Const InsertSQL As String = "INSERT INTO UserMode " & _
                                        "(SingleUserMode) " & _
                      "VALUES ("
    Private Const UpdateSQL As String = "UPDATE UserMode SET "

    '変数定義
    Private Const TBL_NAME As String = "UserMode"

    'Structure
    Public Structure tUserMode
        ''' <summary>
        ''' Groups the same three columns that the ID, SingleUserMode and CreateDateTime properties
        ''' return for one row.
        ''' </summary>
        Public ID As Long
        Public SingleUserMode As Boolean
        Public CreateDateTime As DateTime
    End Structure

    ''' <summary>
    ''' Has no connection string until sqlCn replaces it; commands run before then fail and make the
    ''' methods return False.
    ''' </summary>
    Private sqlConn As OleDbConnection = New OleDbConnection '(要求されている変数)
    Private sqlDr As OleDbDataReader

    Public ReadOnly Property ID() As Long
        Get
            ' The value passes through a string before CLng, so a NULL column becomes "" and the
            ' conversion throws instead of returning 0; Read must have returned True first.
            Dim lResult As Long
            '---------------------------------------------------------------------------
            '項目名    ： lResult
            '機能      ： 取得デ－タ設定
            '---------------------------------------------------------------------------
            lResult = CLng("" & sqlDr("ID"))
            Return lResult
        End Get
    End Property

    Public ReadOnly Property SingleUserMode() As Boolean
        Get
            ' Converted through its string form, e.g. True becomes "True" and CBool turns it back
            ' into True; a NULL column throws here as well.
            Dim bResult As Boolean
            '---------------------------------------------------------------------------
            '項目名    ： bResult
            '機能      ： 取得デ－タ設定
            '---------------------------------------------------------------------------
            bResult = CBool("" & sqlDr("SingleUserMode"))
            Return bResult
        End Get
    End Property

    Public ReadOnly Property CreateDateTime() As DateTime
        Get
            ' CDate parses the value's string form under the current culture, so a NULL
            ' CreateDateTime throws rather than giving a default date.
            Dim dateTemp1 As DateTime
            '---------------------------------------------------------------------------
            '項目名    ： dateTemp1
            '機能      ： 取得デ－タ設定
            '---------------------------------------------------------------------------
            dateTemp1 = CDate("" & sqlDr("CreateDateTime"))
            Return dateTemp1
        End Get
    End Property

    Friend WriteOnly Property sqlCn() As System.Data.OleDb.OleDbConnection
        Set(ByVal Value As System.Data.OleDb.OleDbConnection)
            sqlConn = Value
        End Set
    End Property


    Public ReadOnly Property FieldCount() As Integer
        Get
            Return sqlDr.FieldCount
        End Get
    End Property

    Public ReadOnly Property HasRows() As Boolean
        Get
            ' Returns False once CloseReader has run; before the first CreateRecordSet, sqlDr has
            ' not been set.
            If sqlDr.IsClosed Then
                Return False
            End If
            Return sqlDr.HasRows
        End Get
    End Property

    Public Function CreateRecordSet( _
                Optional ByVal sCondition As String = "", _
                Optional ByRef sErr As String = "" _
            ) As Boolean
        Dim oCmd As OleDbCommand
        Dim sSql As String

        Try
            ' sCondition is raw SQL placed after the SELECT, e.g. "WHERE ID = 3"; an empty string
            ' reads every row, and the reader stays open in sqlDr for Read and the properties.
            sSql = SelectSQL & " " & sCondition
            oCmd = New OleDbCommand(sSql, sqlConn)
            sqlDr = oCmd.ExecuteReader()
            Return True

        Catch Excep As Exception
            sErr = Excep.Message
            WriteLogFile("Err:UserMode:CreateRecordSet:" & Excep.Message)
            Return False
        Finally
            If Not IsNothing(oCmd) Then
                oCmd.Dispose()
            End If
        End Try
    End Function

    Public Function CloseReader( _
                Optional ByRef sErr As String = "" _
            ) As Boolean
        Try
            sqlDr.Close()
        Catch excep As Exception
            sErr = excep.Message
            WriteLogFile("Err:UserMode:CloseReader:" & excep.Message)
            Return False
        End Try
        Return True
    End Function

    Public Function Read( _
                Optional ByRef sErr As String = "" _
            ) As Boolean
        Try
            ' False means either that no row is left or that an error occurred; only the error
            ' case writes sErr.
            Return sqlDr.Read()
        Catch Excep As Exception
            sErr = Excep.Message
            WriteLogFile("Err:UserMode:Read:" & Excep.Message)
            Return False
        End Try
    End Function

    Public Function InsertRecord( _
                ByVal bSingleUserMode As Boolean, _
                Optional ByRef sErr As String = "" _
            ) As Boolean
        Dim oCmd As OleDbCommand
        Dim sSql As String

        Try
            ' Boolean.ToString gives True or False, so the statement becomes e.g. "INSERT INTO
            ' UserMode (SingleUserMode) VALUES (True);"; ID and CreateDateTime are left out, so
            ' the table supplies whatever it gives omitted columns.
            sSql = _
                InsertSQL _
                & bSingleUserMode.ToString & _
                ");"
            ' Traces the finished SQL to the console before it runs.
            Console.WriteLine("sSql=>" & sSql)
            oCmd = New OleDbCommand(sSql, sqlConn)
            oCmd.ExecuteNonQuery()
            Return True
        Catch Excep As Exception
            sErr = Excep.Message
            WriteLogFile("Err:UserMode:InsertRecord:" & Excep.Message)
            Return False
        Finally
            If Not IsNothing(oCmd) Then
                oCmd.Dispose()
            End If
        End Try
    End Function

    Public Function DeleteRecord( _
                Optional ByRef sErr As String = "" _
            ) As Boolean
        Dim oCmd As OleDbCommand
        Dim sSql As String

        Console.WriteLine("DeleteRecord()")
        Try
            ' There is no WHERE clause, so this empties UserMode.
            sSql = _
                DeleteSQL

            oCmd = New OleDbCommand(sSql, sqlConn)
            oCmd.ExecuteNonQuery()
            Return True
        Catch Excep As Exception
            sErr = Excep.Message
            WriteLogFile("Err:UserMode:DeleteRecord:" & Excep.Message)
            Return False
        Finally
            If Not IsNothing(oCmd) Then
                oCmd.Dispose()
            End If
        End Try
    End Function
    Public Function UpdateRecord( _
                ByVal bSingleUserMode As Boolean, _
                Optional ByRef sErr As String = "" _
            ) As Boolean
        Dim oCmd As OleDbCommand
        Dim sSql As String

        ' Built before the Try and without a WHERE clause, so e.g. False gives "UPDATE UserMode
        ' SET SingleUserMode = False;" and every row gets the same flag.
        sSql = UpdateSQL _
                        & "SingleUserMode = " & bSingleUserMode.ToString & ";"

        Try
            oCmd = New OleDbCommand(sSql, sqlConn)
            oCmd.ExecuteNonQuery()
            Return True
        Catch Excep As Exception
            sErr = Excep.Message
            WriteLogFile("Err:UserMode:UpdateRecord:" & Excep.Message)
            Return False
        Finally
            If Not IsNothing(oCmd) Then
                oCmd.Dispose()
            End If
        End Try
    End Function
End Class
