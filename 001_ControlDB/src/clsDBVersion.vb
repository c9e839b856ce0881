Option Explicit On

Imports System
Imports ADODB
Imports System.Data.OleDb

''' <summary>
''' Wraps the DBVersion table over one OleDb connection. It offers a forward-only reader read
''' through the properties below, plus command-based and DataSet-based write routines. On failure
''' every routine returns False, puts the exception text in sErr and writes it to the log instead of
''' throwing.
''' </summary>
Public Class clsDBVersion

    ''' <summary>
    ''' Holds one DBVersion row in memory: the write routines take it as input and GetData fills an
    ''' array of it.
    ''' </summary>
    Public Structure tDBVersion
        Dim DBVer As String
        Dim CreateDateTime As Date
    End Structure

    Private Const SelectSQL As String = "SELECT * FROM DBVersion"
    Private Const DeleteSQL As String = "DELETE FROM DBVersion"
    ''' <summary>
    ''' Left open-ended so that InsertRecord can append a positional placeholder and the closing
    ''' bracket.
    ''' </summary>
    Private Const InsertSQL As String = "INSERT INTO DBVersion (DBVer) VALUES ("
    Private Const UpdateSQL As String = "UPDATE DBVersion SET "
    Private Const TBL_NAME As String = "DBVersion"

    ''' <summary>
    ''' Replaced through sqlCn before use. ExecuteReader and ExecuteNonQuery need this connection to
    ''' be open already, while the DataAdapter routines open and close it themselves when it is
    ''' closed.
    ''' </summary>
    Private sqlConn As New OleDbConnection
    ''' <summary>
    ''' Set by CreateRecordSet and kept open across calls so the properties can read the current row
    ''' until CloseReader is called.
    ''' </summary>
    Private sqlDr As OleDbDataReader

#Region "Property Procedures"
    ''' <summary>
    ''' Valid only after CreateRecordSet and a Read that returned True. A DBNull concatenated with
    ''' an empty string gives an empty string, so a null version reads as "".
    ''' </summary>
    Public ReadOnly Property DBVer() As String
        Get
            DBVer = CStr("" & sqlDr.Item("DBVer"))
        End Get
    End Property
    Public ReadOnly Property CreateDateTime() As Date
        Get
            ' A null date turns into an empty string here, which CDate cannot convert, so the
            ' getter throws instead of returning a default.
            CreateDateTime = CDate("" & sqlDr.Item("CreateDateTime"))
        End Get
    End Property
    Friend WriteOnly Property sqlCn() As OleDbConnection
        Set(ByVal Value As OleDbConnection)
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
            ' Checking IsClosed first keeps HasRows usable after CloseReader. Before
            ' CreateRecordSet has run the reader is Nothing, so this line still fails.
            If sqlDr.IsClosed Then
                HasRows = False
            Else
                HasRows = sqlDr.HasRows
            End If
        End Get
    End Property
#End Region

#Region "Database Interface Procedures"
    '***************************************************************
    'Select a group of records (Interate through the recordset)
    '***************************************************************
    'NOTE:  Do not forget to call CloseReader when done with 
    '       the sqlDr.
    '***************************************************************
    Public Function CreateRecordSet(Optional ByRef sErr As String = "") As Boolean
        Dim sqlCmd As OleDbCommand

        ' Disposing the command in Finally does not close the reader it produced; that reader
        ' keeps using sqlConn until CloseReader is called.
        Try
            '***** Instantiate sqlCmd object and pass it a SQL SELECT statement
            sqlCmd = New OleDbCommand(SelectSQL, sqlConn)

            '***** Instantiate sqlDr object by executing ExecuteReader method of the sqlCmd object 
            sqlDr = sqlCmd.ExecuteReader()

        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:DBVersion:CreateRecordSet:" & ex.Message)
            Return False
        Finally
            '***** Release memory for the command object
            If Not IsNothing(sqlCmd) Then sqlCmd.Dispose()
        End Try

        Return True     'success
    End Function
    '****************************************************
    ' Close sqlDr
    '****************************************************
    Public Function CloseReader(Optional ByRef sErr As String = "") As Boolean
        Try
            sqlDr.Close()
        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:DBVersion:CloseReader:" & ex.Message)
            Return False
        End Try

        Return True     'success
    End Function
    '****************************************************
    ' Advance recordset cursor
    '****************************************************
    Public Function Read(Optional ByRef sErr As String = "") As Boolean

        Try
            ' Returns False both at the end of the rows and on an error, so a loop on Read stops
            ' in either case and only sErr tells the two apart.
            Read = sqlDr.Read()
        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:DBVersion:Read:" & ex.Message)
            Read = False
        End Try

    End Function
    '****************************************************
    ' Insert a record
    '****************************************************
    Public Function InsertRecord(ByVal tData As tDBVersion, Optional ByRef sErr As String = "") As Boolean
        Dim sqlCmd As OleDbCommand
        Dim sSql As String

        System.Console.WriteLine("InsertRecord()")

        Try
            ' OleDb binds placeholders by position, so the name "@DBVer" is only a label. The
            ' finished text is "INSERT INTO DBVersion (DBVer) VALUES (?);".
            sSql = InsertSQL & "?"

            sSql &= ");"

            sqlCmd = New OleDbCommand(sSql, sqlConn)
            ' A Nothing version is stored as an empty string instead of making the insert fail.
            sqlCmd.Parameters.AddWithValue("@DBVer", If(tData.DBVer, ""))
            sqlCmd.ExecuteNonQuery()

        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:DBVersion:InsertRecord:" & ex.Message)
            Return False
        Finally
            '***** Release memory for the command object
            If Not IsNothing(sqlCmd) Then sqlCmd.Dispose()
        End Try

        Return True     'success
    End Function
    '****************************************************
    ' Delete every record
    '****************************************************
    Public Function DeleteRecord(Optional ByRef sErr As String = "") As Boolean
        Dim sqlCmd As OleDbCommand
        Dim sSql As String

        Try
            ' With no WHERE clause, every DBVersion row is removed.
            sSql = DeleteSQL

            sqlCmd = New OleDbCommand(sSql, sqlConn)
            sqlCmd.ExecuteNonQuery()

        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:DBVersion:DeleteRecord:" & ex.Message)
            Return False
        Finally
            '***** Release memory for the command object
            If Not IsNothing(sqlCmd) Then sqlCmd.Dispose()
        End Try

        Return True
    End Function
    '****************************************************
    ' Update every record
    '****************************************************
    Public Function UpdateRecord(ByVal tData As tDBVersion, Optional ByRef sErr As String = "") As Boolean
        Dim sqlCmd As OleDbCommand
        Dim sSql As String

        sSql = UpdateSQL

        sSql = sSql + "DBVer = ?,"

        ' The trailing comma becomes a space, which gives "UPDATE DBVersion SET DBVer = ? ".
        ' Because there is no WHERE clause, every row receives the new version.
        If Mid(sSql, sSql.Length, 1) = "," Then
            Mid(sSql, sSql.Length, 1) = " "
        End If

        Try
            ' Trim throws when DBVer is Nothing. Because this is inside Try, that becomes a False
            ' return with the message in sErr.
            Dim sDBVer As String = tData.DBVer.Trim
            sqlCmd = New OleDbCommand(sSql, sqlConn)
            sqlCmd.Parameters.AddWithValue("@DBVer", sDBVer)
            sqlCmd.ExecuteNonQuery()
        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:DBVersion:UpdateRecord:" & ex.Message)
            Return False
        Finally
            '***** Release memory for the command object
            If Not IsNothing(sqlCmd) Then sqlCmd.Dispose()
        End Try

        Return True
    End Function
    '****************************************************
    ' Update every record using DataSet
    '****************************************************
    Public Function UpdateRecord2(ByVal tData As tDBVersion, Optional ByRef sErr As String = "") As Boolean
        Dim dset As New DataSet
        Dim sqlDa As OleDbDataAdapter
        Dim sqlCb As OleDbCommandBuilder
        Dim rowTbl As DataRow

        Try
            ' Loads the whole table so that every row can be edited and written back in a single
            ' Update.
            sqlDa = New OleDbDataAdapter(SelectSQL, sqlConn)
            sqlDa.Fill(dset, TBL_NAME)

            'Create Command Builder to generate Update Command
            sqlCb = New OleDbCommandBuilder(sqlDa)

            ' The command builder created above gives the adapter the UPDATE command that the
            ' final Update uses, so it must exist before that call. Every loaded row gets the same
            ' trimmed version, and an empty table writes nothing yet still returns True.
            For Each rowTbl In dset.Tables(TBL_NAME).Rows

                '*** Change data
                rowTbl.BeginEdit()

                '*** Change data
                rowTbl.Item("DBVer") = tData.DBVer.Trim

                '*** Change data
                rowTbl.EndEdit()
            Next

            '***** Finally, update the database to match the changes we made.
            sqlDa.Update(dset, TBL_NAME)

        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:DBVersion:UpdateRecord2:" & ex.Message)
            Return False
        Finally
            '***** Release memory for the dataset object
            dset.Dispose()
        End Try

        Return True

    End Function
    '****************************************************
    ' Get group of records
    '****************************************************
    Public Function GetData(ByRef tData() As tDBVersion, ByRef lnCnt As Long, Optional ByRef sErr As String = "") As Boolean
        Dim dset As New System.Data.DataSet
        Dim sqlDa As OleDbDataAdapter
        Dim sqlCb As OleDbCommandBuilder
        Dim rowTbl As DataRow
        Dim lnCurrentIdx As Integer

        Try
            sqlDa = New OleDbDataAdapter(SelectSQL, sqlConn)
            sqlDa.Fill(dset, TBL_NAME)

            'This command builder is never used: GetData only reads
            sqlCb = New OleDbCommandBuilder(sqlDa)

            ' Grows the array by one slot per row: three rows give indexes 0 to 2 and lnCnt 3.
            ' With no rows, tData is left as it was passed in and lnCnt becomes 0.
            For Each rowTbl In dset.Tables(TBL_NAME).Rows

                '*** Increase size of tData() array
                ReDim Preserve tData(lnCurrentIdx)

                '*** Change data
                With tData(lnCurrentIdx)
                    .DBVer = CStr("" & rowTbl.Item("DBVer"))
                    ' A null CreateDateTime makes CDate throw. The catch then returns False and
                    ' leaves the array partly filled.
                    .CreateDateTime = CDate("" & rowTbl.Item("CreateDateTime"))
                End With

                lnCurrentIdx += 1

            Next

        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:DBVersion:GetData:" & ex.Message)
            Return False
        Finally
            '***** Release memory for the dataset object
            dset.Dispose()
        End Try

        ' Reached only on success, so a failed call leaves lnCnt as the caller had it.
        lnCnt = lnCurrentIdx

        Return True

    End Function
    '****************************************************
    ' Put data
    '****************************************************
    Public Function PutData(ByRef tData As tDBVersion, Optional ByRef sErr As String = "") As Boolean
        Dim sqlDa As OleDbDataAdapter
        Dim sqlCb As OleDbCommandBuilder

        Dim dset As New DataSet
        Dim dtable As New DataTable
        Dim rowTbl As DataRow
        ' Now is read once, so the stored CreateDateTime is the moment PutData started.
        Dim DTNow As Date = Now

        Try
            sqlDa = New OleDbDataAdapter(SelectSQL, sqlConn)
            sqlDa.Fill(dset, TBL_NAME)

            ' The full table is loaded only so that NewRow gets the table's columns. The added row
            ' is the only one marked Added, so Update inserts just that row.
            dtable = dset.Tables(TBL_NAME)

            '*** Add new record
            rowTbl = dtable.NewRow

            '*** Change data
            rowTbl.Item("DBVer") = tData.DBVer

            '*** Change data
            rowTbl.Item("CreateDateTime") = DTNow

            dtable.Rows.Add(rowTbl)

            '***** Create Command Builder to generate InsertRecord Command
            sqlCb = New OleDbCommandBuilder(sqlDa)

            ' The command builder created above supplies the INSERT command that Update uses to
            ' write the added row.
            sqlDa.Update(dset, TBL_NAME)

        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:DBVersion:PutData:" & ex.Message)
            Return False
        Finally
            '***** Release memory for the dataset object
            dset.Dispose()
        End Try

        Return True

    End Function


#End Region

End Class
