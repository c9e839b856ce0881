' Reads and writes the SetLang table's LangKind and AreaKind columns through an OleDb connection
' that the caller assigns with sqlCn. Reading follows a fixed order: CreateRecordSet opens a
' reader kept in sqlDr, Read advances it, the column properties return values from the current
' row, and CloseReader ends it. InsertRecord and DeleteRecord each run one command on the same
' connection. On failure every public method returns False, copies the exception message into sErr
' and writes it to the log instead of throwing.
Imports System.Data.OleDb


Public Class clsSetLang

    Private Const SelectSQL As String = "SELECT * FROM SetLang "
    Private Const DeleteSQL As String = "DELETE FROM SetLang "
    Private Const InsertSQL As String = "INSERT INTO SetLang " & _
                                        "(LangKind, AreaKind) " & _
                      "VALUES ("
    Private Const UpdateSQL As String = "UPDATE SetLang SET "

    Private Const TBL_NAME As String = "SetLang"

    ''' <summary>
    ''' Starts as a connection with no connection string, so every command fails and its method
    ''' returns False until sqlCn supplies an open, usable connection.
    ''' </summary>
    Private sqlConn As OleDbConnection = New OleDbConnection '(要求されている変数)
    Private sqlDr As OleDbDataReader

    Public ReadOnly Property LangKind() As String
        Get
            ' Reads the current row, so Read must have returned True first; concatenating with ""
            ' turns a NULL column into an empty string.
            Return "" & sqlDr("LangKind")
        End Get
    End Property

    Public ReadOnly Property AreaKind() As String
        Get
            Return "" & sqlDr("AreaKind")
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
            ' Checking IsClosed first lets callers test this after CloseReader, but sqlDr must
            ' already have been set by a successful CreateRecordSet.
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
            ' sCondition is appended as raw SQL after a space, e.g. "WHERE AreaKind = 'JP'" gives
            ' "SELECT * FROM SetLang  WHERE AreaKind = 'JP'"; an empty condition selects every
            ' row.
            sSql = SelectSQL & " " & sCondition
            oCmd = New OleDbCommand(sSql, sqlConn)
            ' The reader stays open in sqlDr after this method returns and is shared by Read, the
            ' properties and CloseReader.
            sqlDr = oCmd.ExecuteReader()
            Return True

        Catch Excep As Exception
            sErr = Excep.Message
            WriteLogFile("Err:SetLang:CreateRecordSet:" & Excep.Message)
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
            WriteLogFile("Err:SetLang:CloseReader:" & excep.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Returns False both at the end of the rows and on an error; callers tell the two apart by
    ''' sErr, which is written only on failure.
    ''' </summary>
    Public Function Read( _
                Optional ByRef sErr As String = "" _
            ) As Boolean
        Try
            Return sqlDr.Read()
        Catch Excep As Exception
            sErr = Excep.Message
            WriteLogFile("Err:SetLang:Read:" & Excep.Message)
            Return False
        End Try
    End Function

    Public Function InsertRecord( _
                ByVal sLanguage As String, _
                ByVal sArea As String, _
                Optional ByRef sErr As String = "" _
            ) As Boolean
        Dim oCmd As OleDbCommand
        Dim sSql As String

        Try
            sSql = _
                "INSERT INTO SetLang " & _
                                        "(LangKind, AreaKind) VALUES (?, ?);"

            ' OleDb binds ? placeholders by position, so the parameter names are ignored and the
            ' order of the two AddWithValue calls must match the column list; a Nothing argument
            ' is stored as an empty string.
            oCmd = New OleDbCommand(sSql, sqlConn)
            oCmd.Parameters.AddWithValue("@LangKind", If(sLanguage, ""))
            oCmd.Parameters.AddWithValue("@AreaKind", If(sArea, ""))
            oCmd.ExecuteNonQuery()
            Return True
        Catch Excep As Exception
            sErr = Excep.Message
            WriteLogFile("Err:SetLang:InsertRecord:" & Excep.Message)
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
            ' There is no WHERE clause, so every row in SetLang is removed.
            sSql = _
                DeleteSQL

            oCmd = New OleDbCommand(sSql, sqlConn)
            oCmd.ExecuteNonQuery()
            Return True
        Catch Excep As Exception
            sErr = Excep.Message
            WriteLogFile("Err:SetLang:DeleteRecord:" & Excep.Message)
            Return False
        Finally
            If Not IsNothing(oCmd) Then
                oCmd.Dispose()
            End If
        End Try
    End Function
End Class
