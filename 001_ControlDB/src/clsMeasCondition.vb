' Reads and writes rows of the MeasCondition table through an OleDb connection that the caller
' hands in via sqlCn. Row-by-row reading goes through one shared data reader. CreateRecordSet
' opens it, Read moves it forward, the read-only properties take columns from the current row, and
' CloseReader ends it, so the properties only give values between a Read that returned True and
' CloseReader. GetData instead copies every matching row into an array of tMeasCondition.
' InsertRecord, UpdateRecord, UpdateRecord2 and DeleteRecord write with positional ? parameters
' built from that same structure. Each public Function returns False on an exception, puts the
' message in sErr and logs it, rather than throwing.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb

Public Class clsMeasCondition
    ''' <summary>
    ''' Base query that UpdateRecord2 extends with its own WHERE text. No space follows the table
    ''' name, so any appended clause must begin with a space.
    ''' </summary>
    Private Const SelectSQL As String = "SELECT * FROM MeasCondition"
    ''' <summary>
    ''' Used by DeleteRecord. With no WHERE appended, the statement removes every row.
    ''' </summary>
    Private Const DeleteSQL As String = "DELETE FROM MeasCondition"
    ''' <summary>
    ''' Lists 24 columns, and InsertRecord adds exactly 24 ? placeholders to match them. ID,
    ''' CreateDateTime and UpdateDateTime are not part of the insert.
    ''' </summary>
    Private Const InsertSQL As String = _
                "INSERT INTO MeasCondition(" & _
                "PatientID,RecorderType,LendDateTime,RecorderSN" & _
                ",Display,DataID,IntervalMode,Sleep" & _
                ",Start1,Interval1,Start2,Interval2,Start3,Interval3,Start4,Interval4" & _
                ",Start5,Interval5,Start6,Interval6,EndTime,Buzzer,FirstRate,MAXRate) VALUES ("
    Private Const UpdateSQL As String = "UPDATE MeasCondition SET "
    ''' <summary>
    ''' Table name used for the DataSet table that Fill creates and that Update and the row loop
    ''' read back.
    ''' </summary>
    Private Const TBL_NAME As String = "MeasCondition"

    ' データベースオブジェクト
    Private sqlConn As New OleDb.OleDbConnection   ' コネクション
    ''' <summary>
    ''' Shared reader that CreateRecordSet sets. Every column property and FieldCount read through
    ''' it, so using them before CreateRecordSet has succeeded fails on a Nothing reader.
    ''' </summary>
    Private sqlDr As OleDb.OleDbDataReader         ' データリーダ

    ''' <summary>
    ''' One MeasCondition row in memory. GetData fills all its fields. The write methods send every
    ''' field except ID, CreateDateTime and UpdateDateTime, and UpdateRecord2 sets UpdateDateTime
    ''' itself.
    ''' </summary>
    Public Structure tMeasCondition
        Dim ID As Long
        Dim PatientID As Long
        Dim RecorderType As String
        Dim LendDateTime As Date
        Dim RecorderSN As String
        Dim Display As Boolean
        Dim DataID As String
        Dim IntervalMode As Integer
        Dim Sleep As Integer
        Dim Start1 As Date
        Dim Interval1 As Integer
        Dim Start2 As Date
        Dim Interval2 As Integer
        Dim Start3 As Date
        Dim Interval3 As Integer
        Dim Start4 As Date
        Dim Interval4 As Integer
        Dim Start5 As Date
        Dim Interval5 As Integer
        Dim Start6 As Date
        Dim Interval6 As Integer
        Dim EndTime As Date
        Dim Buzzer As Boolean
        Dim FirstRate As String
        Dim MaxRate As String
        Dim CreateDateTime As Date
        Dim UpdateDateTime As Date
    End Structure

    ' ID
    Public ReadOnly Property ID() As Long
        Get
            ' Joining the column with Nothing turns it into text first, and CType then parses that
            ' text. A column value of 12 becomes "12" and then 12 as a Long. Every column property
            ' below uses the same pattern.
            ID = CType(Nothing & sqlDr("ID"), Long)
        End Get
    End Property

    ' Patient ID
    Public ReadOnly Property PatientID() As Long
        Get
            PatientID = CType(Nothing & sqlDr("PatientID"), Long)
        End Get
    End Property

    ' Recorder Type
    Public ReadOnly Property RecorderType() As String
        Get
            RecorderType = CType(Nothing & sqlDr("RecorderType"), String)
        End Get
    End Property

    ' Lend Date/Time
    Public ReadOnly Property LendDateTime() As Date
        Get
            ' The Date comes back through its string form, so the conversion back depends on the
            ' text being parsable as a date in the current culture.
            LendDateTime = CType(Nothing & sqlDr("LendDateTime"), Date)
        End Get
    End Property

    '  Recorder SN 
    Public ReadOnly Property RecorderSN() As String
        Get
            RecorderSN = CType(Nothing & sqlDr("RecorderSN"), String)
        End Get
    End Property

    ' Display
    Public ReadOnly Property Display() As Boolean
        Get
            ' The Boolean column passes through its text form, such as "True", before CType turns
            ' it back into a Boolean.
            Display = CType(Nothing & sqlDr("Display"), Boolean)
        End Get
    End Property

    ' Data ID
    Public ReadOnly Property DataID() As String
        Get
            DataID = CType(Nothing & sqlDr("DataID"), String)
        End Get
    End Property

    ' Interval Mode
    Public ReadOnly Property IntervalMode() As Integer
        Get
            IntervalMode = CType(Nothing & sqlDr("IntervalMode"), Integer)
        End Get
    End Property

    ' Sleep 
    Public ReadOnly Property Sleep() As Long
        Get
            ' Exposed as Long here, while the tMeasCondition field and the Sleep parameter in
            ' AddSetParams are Integer.
            Sleep = CType(Nothing & sqlDr("Sleep"), Long)
        End Get
    End Property

    ' Start1
    Public ReadOnly Property Start1() As Date
        Get
            Start1 = CType(Nothing & sqlDr("Start1"), Date)
        End Get
    End Property

    ' Start2
    Public ReadOnly Property Start2() As Date
        Get
            Start2 = CType(Nothing & sqlDr("Start2"), Date)
        End Get
    End Property

    ' Start3
    Public ReadOnly Property Start3() As Date
        Get
            Start3 = CType(Nothing & sqlDr("Start3"), Date)
        End Get
    End Property

    ' Start4
    Public ReadOnly Property Start4() As Date
        Get
            Start4 = CType(Nothing & sqlDr("Start4"), Date)
        End Get
    End Property

    ' Start5
    Public ReadOnly Property Start5() As Date
        Get
            Start5 = CType(Nothing & sqlDr("Start5"), Date)
        End Get
    End Property

    ' Start6
    Public ReadOnly Property Start6() As Date
        Get
            Start6 = CType(Nothing & sqlDr("Start6"), Date)
        End Get
    End Property

    ' Interval1
    Public ReadOnly Property Interval1() As Integer
        Get
            Interval1 = CType(Nothing & sqlDr("Interval1"), Integer)
        End Get
    End Property

    ' Interval2
    Public ReadOnly Property Interval2() As Integer
        Get
            Interval2 = CType(Nothing & sqlDr("Interval2"), Integer)
        End Get
    End Property

    ' Interval3
    Public ReadOnly Property Interval3() As Integer
        Get
            Interval3 = CType(Nothing & sqlDr("Interval3"), Integer)
        End Get
    End Property

    ' Interval4
    Public ReadOnly Property Interval4() As Integer
        Get
            Interval4 = CType(Nothing & sqlDr("Interval4"), Integer)
        End Get
    End Property

    ' Interval5
    Public ReadOnly Property Interval5() As Integer
        Get
            Interval5 = CType(Nothing & sqlDr("Interval5"), Integer)
        End Get
    End Property

    ' Interval6
    Public ReadOnly Property Interval6() As Integer
        Get
            Interval6 = CType(Nothing & sqlDr("Interval6"), Integer)
        End Get
    End Property

    ' End Time
    Public ReadOnly Property EndTime() As Date
        Get
            EndTime = CType(Nothing & sqlDr("EndTime"), Date)
        End Get
    End Property

    '  Buzzer
    Public ReadOnly Property Buzzer() As Boolean
        Get
            Buzzer = CType(Nothing & sqlDr("Buzzer"), Boolean)
        End Get
    End Property

    '  First Rate 
    Public ReadOnly Property FirstRate() As String
        Get
            FirstRate = CType(Nothing & sqlDr("FirstRate"), String)
        End Get
    End Property

    '  Max.Rate 
    Public ReadOnly Property MaxRate() As String
        Get
            ' The column is named MAXRate in the table, while the structure and property use
            ' MaxRate.
            MaxRate = CType(Nothing & sqlDr("MAXRate"), String)
        End Get
    End Property

    ' Create Date/Time
    Public ReadOnly Property CreateDateTime() As Date
        Get
            CreateDateTime = CType(Nothing & sqlDr("CreateDateTime"), Date)
        End Get
    End Property

    ' Update Date/Time
    Public ReadOnly Property UpdateDateTime() As Date
        Get
            UpdateDateTime = CType(Nothing & sqlDr("UpdateDateTime"), Date)
        End Get
    End Property

    ' データベース名設定
    Friend WriteOnly Property sqlCn() As OleDb.OleDbConnection
        Set(ByVal cn As OleDb.OleDbConnection)
            ' Replaces the default connection object. ExecuteReader and ExecuteNonQuery need this
            ' connection to be open already, while the DataAdapter Fill calls in UpdateRecord2 and
            ' GetData open a closed connection themselves.
            sqlConn = cn
        End Set
    End Property

    ' Field数取り出し
    Public ReadOnly Property FieldCount() As Integer
        Get
            ' Column count of the current reader, which with SELECT * is the number of table
            ' columns.
            FieldCount = sqlDr.FieldCount
        End Get
    End Property

    ' Data Read、有無取り出し
    Public ReadOnly Property HasRows() As Boolean
        Get
            ' A closed reader reports False here, so callers can test HasRows after CloseReader
            ' without an exception. A reader that was never created still fails.
            If sqlDr.IsClosed Then
                Return False
            End If
            Return sqlDr.HasRows
        End Get
    End Property

    ' Table AllData Read
    Public Function CreateRecordSet(Optional ByVal sCondition As String = "", _
                                    Optional ByRef sErr As String = "") As Boolean

        Dim sqlCmd As OleDbCommand      ' コマンド
        Dim sSQL As String
        Try
            ' sCondition is appended as raw SQL text after the table name. For example "WHERE
            ' PatientID = 5 ORDER BY ID" gives "SELECT * FROM MeasCondition WHERE PatientID = 5
            ' ORDER BY ID", and an empty string selects all rows.
            sSQL = "SELECT * FROM MeasCondition " & sCondition
            sqlCmd = New OleDbCommand(sSQL, sqlConn)
            ' The reader is kept in sqlDr for Read and the properties, and only CloseReader closes
            ' it.
            sqlDr = sqlCmd.ExecuteReader()

        Catch ex As Exception

            sErr = ex.Message
            WriteLogFile("Err:MeasCondition:CreateRecordSet:" & ex.Message)
            Return False

        Finally

            ' sqlCmd stays Nothing if the constructor itself threw, so the check avoids a second
            ' exception inside Finally.
            If Not IsNothing(sqlCmd) Then
                sqlCmd.Dispose()
            End If

        End Try

        Return True

    End Function

    'Close data reader 
    Public Function CloseReader(Optional ByRef sErr As String = "") As Boolean

        Try
            ' Closing a reader that is Nothing throws, and the exception is turned into a False
            ' return and a log entry.
            sqlDr.Close()

        Catch ex As Exception

            sErr = ex.Message
            WriteLogFile("Err:MeasCondition:CloseReader:" & ex.Message)
            Return False

        End Try

        Return True

    End Function

    'Reading line
    Public Function Read(Optional ByRef sErr As String = "") As Boolean

        Try
            ' Returns False both at the end of the rows and on an error. Only sErr being set tells
            ' the two cases apart.
            Return sqlDr.Read()

        Catch ex As Exception

            sErr = ex.Message
            WriteLogFile("Err:MeasCondition:Read:" & ex.Message)
            Return False

        End Try

    End Function

    'Insert Record
    Public Function InsertRecord(ByVal tData As tMeasCondition, Optional ByRef sErr As String = "") As Boolean
        Dim sqlCmd As OleDbCommand      ' コマンド
        Dim TempSQL As String
        Try

            Dim lstParam As New List(Of OleDbParameter)
            ' Parameters are built first in table-column order. OleDb binds ? markers by position,
            ' not by name, so this order must match the column list in InsertSQL.
            AddSetParams(lstParam, tData)

            ' Four groups of six markers give 24 placeholders, one for each column named in
            ' InsertSQL and each parameter from AddSetParams.
            TempSQL = InsertSQL _
                      & "?,?,?,?,?,?," _
                      & "?,?,?,?,?,?," _
                      & "?,?,?,?,?,?," _
                      & "?,?,?,?,?,?"
            TempSQL = TempSQL + ");"

            sqlCmd = New OleDbCommand(TempSQL, sqlConn)
            For Each prm As OleDbParameter In lstParam
                sqlCmd.Parameters.Add(prm)
            Next
            sqlCmd.ExecuteNonQuery()

        Catch ex As Exception

            sErr = ex.Message
            WriteLogFile("Err:MeasCondition:InsertRecord:" & ex.Message)
            Return False

        Finally

            If Not IsNothing(sqlCmd) Then
                sqlCmd.Dispose()
            End If

        End Try

        Return True
    End Function

    'Delete Record
    Public Function DeleteRecord(Optional ByVal sID As String = "", _
                                 Optional ByVal sPatientID As String = "", _
                                 Optional ByRef sErr As String = "") As Boolean
        Dim sqlCmd As OleDbCommand      ' コマンド
        Dim sWhere As String
        Dim lstParam As New List(Of OleDbParameter)
        Try
            ' Comparing a String with Nothing treats Nothing as "", so both an empty and a
            ' whitespace-only sID skip the ID filter.
            If sID <> Nothing AndAlso sID.Trim <> Nothing Then
                sWhere = sWhere & "ID = ?"
                ' The trimmed text is sent as the value of an Integer parameter, and the provider
                ' converts it. Text that is not a number fails at ExecuteNonQuery.
                lstParam.Add(New OleDbParameter("ID", OleDbType.Integer) With {.Value = sID.Trim})
            End If
            If sPatientID <> Nothing AndAlso sPatientID.Trim <> Nothing Then
                ' The AND is only inserted when an ID clause already exists. Both keys give "ID =
                ' ? AND PatientID = ?", with parameters added in that same order.
                sWhere = sWhere & IIf(sWhere = "", "", " AND ") & "PatientID = ?"
                lstParam.Add(New OleDbParameter("PatientID", OleDbType.Integer) With {.Value = sPatientID.Trim})
            End If

            ' For sID " 7 " and no patient the statement is "DELETE FROM MeasCondition WHERE ID =
            ' ?" with the value "7". With both keys blank no WHERE is added and the whole table is
            ' emptied.
            Dim sSQL As String = DeleteSQL & IIf(sWhere = "", "", " WHERE " & sWhere)
            sqlCmd = New OleDbCommand(sSQL, sqlConn)
            For Each prm As OleDbParameter In lstParam
                sqlCmd.Parameters.Add(prm)
            Next
            sqlCmd.ExecuteNonQuery()

        Catch ex As Exception

            sErr = ex.Message
            WriteLogFile("Err:MeasCondition:DeleteRecord:" & ex.Message)
            Return False

        Finally

            If Not IsNothing(sqlCmd) Then
                sqlCmd.Dispose()
            End If

        End Try

        Return True
    End Function

    '
    'Update Record
    '
    ' Notes : hAller If null data field description in Mdb, An error occurs 
    '       : (Space character input to null data field)
    Public Function UpdateRecord(ByVal tData As tMeasCondition, _
                                 Optional ByVal sID As String = "", _
                                 Optional ByVal sPatientID As String = "", _
                                 Optional ByVal sRecorderType As String = "", _
                                 Optional ByRef sErr As String = "") As Boolean
        Dim sqlCmd As OleDbCommand      ' コマンド
        Dim sWhere As String
        Dim sSQL As String
        Dim lstParam As New List(Of OleDbParameter)

        ' SQLの作成
        sSQL = "UPDATE MeasCondition SET " _
                & "PatientID = ?," _
                & "RecorderType = ?," _
                & "LendDateTime = ?," _
                & "RecorderSN = ?," _
                & "Display = ?," _
                & "DataID = ?," _
                & "IntervalMode = ?," _
                & "Sleep = ?," _
                & "Start1 = ?," _
                & "Interval1 = ?," _
                & "Start2 = ?," _
                & "Interval2 = ?," _
                & "Start3 = ?," _
                & "Interval3 = ?," _
                & "Start4 = ?," _
                & "Interval4 = ?," _
                & "Start5 = ?," _
                & "Interval5 = ?," _
                & "Start6 = ?," _
                & "Interval6 = ?," _
                & "EndTime = ?," _
                & "Buzzer = ?," _
                & "FirstRate = ?," _
                & "MaxRate = ? "
        ' The 24 SET values go in first because the SET markers come before any WHERE markers. The
        ' key parameters added below must follow them in the same order as their clauses.
        AddSetParams(lstParam, tData)
        If sID <> Nothing AndAlso sID.Trim <> Nothing Then
            sWhere = sWhere & "ID = ?"
            lstParam.Add(New OleDbParameter("ID", OleDbType.Integer) With {.Value = sID.Trim})
        End If
        If sPatientID <> Nothing AndAlso sPatientID.Trim <> Nothing Then
            sWhere = sWhere & IIf(sWhere = "", "", " AND ") & "PatientID = ?"
            lstParam.Add(New OleDbParameter("PatientID", OleDbType.Integer) With {.Value = sPatientID.Trim})
        End If
        ' RecorderType is matched as text, unlike the two integer keys. It narrows the rows
        ' updated when given together with them.
        If sRecorderType <> Nothing AndAlso sRecorderType.Trim <> Nothing Then
            sWhere = sWhere & IIf(sWhere = "", "", " AND ") _
                     & "RecorderType = ?"
            lstParam.Add(New OleDbParameter("RecorderType", OleDbType.VarWChar) With {.Value = sRecorderType.Trim})
        End If

        ' With all three keys blank there is no WHERE, so every row receives the same values.
        ' UpdateDateTime is not changed by this statement.
        sSQL = sSQL & IIf(sWhere = "", "", " WHERE " & sWhere)
        Try
            sqlCmd = New OleDbCommand(sSQL, sqlConn)
            For Each prm As OleDbParameter In lstParam
                sqlCmd.Parameters.Add(prm)
            Next
            sqlCmd.ExecuteNonQuery()
        Catch ex As Exception

            sErr = ex.Message
            WriteLogFile("Err:MeasCondition:UpdateRecord:" & ex.Message)
            Return False

        Finally

            If Not IsNothing(sqlCmd) Then
                sqlCmd.Dispose()
            End If
        End Try

        Return True
    End Function

    ' Column values of a record, in table column order
    Private Shared Sub AddSetParams(ByVal lst As List(Of OleDbParameter), ByVal tData As tMeasCondition)
        ' This order is the single source for both the INSERT column list and the UPDATE SET list.
        ' Adding or moving a column means changing all three places together.
        AddParam(lst, "PatientID", OleDbType.Integer, tData.PatientID)
        AddParam(lst, "RecorderType", OleDbType.VarWChar, tData.RecorderType)
        AddParam(lst, "LendDateTime", OleDbType.Date, tData.LendDateTime)
        AddParam(lst, "RecorderSN", OleDbType.VarWChar, tData.RecorderSN)
        AddParam(lst, "Display", OleDbType.Boolean, tData.Display)
        AddParam(lst, "DataID", OleDbType.VarWChar, tData.DataID)
        AddParam(lst, "IntervalMode", OleDbType.Integer, tData.IntervalMode)
        AddParam(lst, "Sleep", OleDbType.Integer, tData.Sleep)
        AddParam(lst, "Start1", OleDbType.Date, tData.Start1)
        AddParam(lst, "Interval1", OleDbType.Integer, tData.Interval1)
        AddParam(lst, "Start2", OleDbType.Date, tData.Start2)
        AddParam(lst, "Interval2", OleDbType.Integer, tData.Interval2)
        AddParam(lst, "Start3", OleDbType.Date, tData.Start3)
        AddParam(lst, "Interval3", OleDbType.Integer, tData.Interval3)
        AddParam(lst, "Start4", OleDbType.Date, tData.Start4)
        AddParam(lst, "Interval4", OleDbType.Integer, tData.Interval4)
        AddParam(lst, "Start5", OleDbType.Date, tData.Start5)
        AddParam(lst, "Interval5", OleDbType.Integer, tData.Interval5)
        AddParam(lst, "Start6", OleDbType.Date, tData.Start6)
        AddParam(lst, "Interval6", OleDbType.Integer, tData.Interval6)
        AddParam(lst, "EndTime", OleDbType.Date, tData.EndTime)
        AddParam(lst, "Buzzer", OleDbType.Boolean, tData.Buzzer)
        AddParam(lst, "FirstRate", OleDbType.VarWChar, tData.FirstRate)
        ' Parameter names are only labels here. Binding follows list position, so the casing of
        ' MAXRate has no effect on the statement.
        AddParam(lst, "MAXRate", OleDbType.VarWChar, tData.MaxRate)
    End Sub

    Private Shared Sub AddParam(ByVal lst As List(Of OleDbParameter), ByVal sName As String, _
                                ByVal oType As OleDbType, ByVal oValue As Object)
        Dim prm As New OleDbParameter(sName, oType)
        ' Value-type fields are boxed and never Nothing, so only a String field left unset in the
        ' structure becomes DBNull. An unset Date is sent as Date's default value.
        If oValue Is Nothing Then
            prm.Value = DBNull.Value
        Else
            prm.Value = oValue
        End If
        lst.Add(prm)
    End Sub

    'Update Record
    '
    Public Function UpdateRecord2(ByVal tData As tMeasCondition, _
                                  Optional ByVal sID As String = "", _
                                  Optional ByVal sPatientID As String = "", _
                                  Optional ByVal sRecorderType As String = "", _
                                  Optional ByRef sErr As String = "") As Boolean

        Dim myDataSet As New DataSet
        Dim sSQL As String
        Dim sWhere As String
        Dim r As DataRow
        Dim lstParam As New List(Of OleDbParameter)

        Try
            ' Builds the same ID, PatientID and RecorderType filter as UpdateRecord, but applies
            ' it to a SELECT that chooses which rows get edited.
            If sID <> Nothing AndAlso sID.Trim <> Nothing Then
                sWhere = sWhere & "ID = ?"
                lstParam.Add(New OleDbParameter("ID", OleDbType.Integer) With {.Value = sID.Trim})
            End If
            If sPatientID <> Nothing AndAlso sPatientID.Trim <> Nothing Then
                sWhere = sWhere & IIf(sWhere = "", "", " AND ") & "PatientID = ?"
                lstParam.Add(New OleDbParameter("PatientID", OleDbType.Integer) With {.Value = sPatientID.Trim})
            End If
            If sRecorderType <> Nothing AndAlso sRecorderType.Trim <> Nothing Then
                sWhere = sWhere & IIf(sWhere = "", "", " AND ") _
                         & "RecorderType = ?"
                lstParam.Add(New OleDbParameter("RecorderType", OleDbType.VarWChar) With {.Value = sRecorderType.Trim})
            End If


            ' sSQL starts empty, so it becomes just " WHERE ..." or nothing. Its leading space
            ' separates it from SelectSQL.
            sSQL = sSQL & IIf(sWhere = "", "", " WHERE " & sWhere)
            Dim MyDataAdapter As New OleDbDataAdapter(SelectSQL & sSQL, sqlConn)
            For Each prm As OleDbParameter In lstParam
                MyDataAdapter.SelectCommand.Parameters.Add(prm)
            Next

            ' Fill opens the connection if needed and loads the matching rows. Zero rows means the
            ' loop does nothing and Update writes nothing, yet the method still returns True.
            MyDataAdapter.Fill(myDataSet, TBL_NAME)
            ' The builder derives the UPDATE command from the SELECT when Update runs. Generating
            ' it needs the SELECT to return a primary key or unique column.
            Dim MyCmdBuilder As OleDb.OleDbCommandBuilder = _
                  New OleDb.OleDbCommandBuilder(MyDataAdapter)

            ' Data table change
            For Each r In myDataSet.Tables(TBL_NAME).Rows
                ' Each matched row receives the same values from tData, so a filter matching
                ' several rows gives them all identical settings.
                r.BeginEdit()
                r.Item("PatientID") = tData.PatientID
                r.Item("RecorderType") = tData.RecorderType
                r.Item("LendDateTime") = tData.LendDateTime
                r.Item("RecorderSN") = tData.RecorderSN
                r.Item("Display") = tData.Display
                r.Item("DataID") = tData.DataID
                r.Item("IntervalMode") = tData.IntervalMode
                r.Item("Sleep") = tData.Sleep
                r.Item("Start1") = tData.Start1
                r.Item("Interval1") = tData.Interval1
                r.Item("Start2") = tData.Start2
                r.Item("Interval2") = tData.Interval2
                r.Item("Start3") = tData.Start3
                r.Item("Interval3") = tData.Interval3
                r.Item("Start4") = tData.Start4
                r.Item("Interval4") = tData.Interval4
                r.Item("Start5") = tData.Start5
                r.Item("Interval5") = tData.Interval5
                r.Item("Start6") = tData.Start6
                r.Item("Interval6") = tData.Interval6
                r.Item("EndTime") = tData.EndTime
                r.Item("Buzzer") = tData.Buzzer
                r.Item("FirstRate") = tData.FirstRate
                r.Item("MAXRate") = tData.MaxRate
                ' Unlike UpdateRecord, this path stamps the local current time into UpdateDateTime
                ' on every edited row.
                r.Item("UpdateDateTime") = Now
                r.EndEdit()
            Next

            ' Sends one UPDATE per changed row using the builder's generated command. A row
            ' changed elsewhere since Fill makes the update fail, and False is returned.
            MyDataAdapter.Update(myDataSet, TBL_NAME)
        Catch ex As Exception

            sErr = ex.Message
            WriteLogFile("Err:MeasCondition:UpdateRecord2:" & ex.Message)
            Return False

        Finally

            myDataSet.Dispose()

        End Try

        Return True
    End Function

    'Get Data  
    Public Function GetData(ByVal sCondition As String, _
                            ByRef tData() As tMeasCondition, _
                            ByRef lnCnt As Long, _
                            Optional ByRef sErr As String = "") As Boolean

        Dim myDataSet As New DataSet
        Dim myCmdBuilder As OleDb.OleDbCommandBuilder
        Dim MyDataAdapter As OleDb.OleDbDataAdapter
        Dim r As DataRow
        Dim intCnt As Integer

        Try
            ' sCondition is raw SQL appended after the table name, as in CreateRecordSet.
            MyDataAdapter = New OleDbDataAdapter("SELECT * FROM MeasCondition " & sCondition, sqlConn)

            MyDataAdapter.Fill(myDataSet, TBL_NAME)

            myCmdBuilder = New OleDbCommandBuilder(MyDataAdapter)

            For Each r In myDataSet.Tables(TBL_NAME).Rows
                ' The array grows by one element per row, and the first ReDim cuts any larger
                ' array passed in down to one element. Three rows leave tData(0) to tData(2), and
                ' zero rows leave tData as it was passed.
                ReDim Preserve tData(intCnt)
                With tData(intCnt)
                    ' Same text-then-CType conversion as the properties, applied to the DataRow
                    ' instead of the live reader.
                    .ID = CType(Nothing & r.Item("ID"), Long)
                    .PatientID = CType(Nothing & r.Item("PatientID"), Long)
                    .RecorderType = CType(Nothing & r.Item("RecorderType"), String)
                    .LendDateTime = CType(Nothing & r.Item("LendDateTime"), Date)
                    .RecorderSN = CType(Nothing & r.Item("RecorderSN"), String)
                    .Display = CType(Nothing & r.Item("Display"), Boolean)
                    .DataID = CType(Nothing & r.Item("DataID"), String)
                    .IntervalMode = CType(Nothing & r.Item("IntervalMode"), Integer)
                    .Sleep = CType(Nothing & r.Item("Sleep"), Integer)
                    .Start1 = CType(Nothing & r.Item("Start1"), Date)
                    .Interval1 = CType(Nothing & r.Item("Interval1"), Integer)
                    .Start2 = CType(Nothing & r.Item("Start2"), Date)
                    .Interval2 = CType(Nothing & r.Item("Interval2"), Integer)
                    .Start3 = CType(Nothing & r.Item("Start3"), Date)
                    .Interval3 = CType(Nothing & r.Item("Interval3"), Integer)
                    .Start4 = CType(Nothing & r.Item("Start4"), Date)
                    .Interval4 = CType(Nothing & r.Item("Interval4"), Integer)
                    .Start5 = CType(Nothing & r.Item("Start5"), Date)
                    .Interval5 = CType(Nothing & r.Item("Interval5"), Integer)
                    .Start6 = CType(Nothing & r.Item("Start6"), Date)
                    .Interval6 = CType(Nothing & r.Item("Interval6"), Integer)
                    .EndTime = CType(Nothing & r.Item("EndTime"), Date)
                    .Buzzer = CType(Nothing & r.Item("Buzzer"), Boolean)
                    .FirstRate = CType(Nothing & r.Item("FirstRate"), String)
                    .MaxRate = CType(Nothing & r.Item("MAXRate"), String)
                    .CreateDateTime = CType(Nothing & r.Item("CreateDateTime"), Date)
                    .UpdateDateTime = CType(Nothing & r.Item("UpdateDateTime"), Date)
                End With
                ' intCnt counts only rows fully copied, because it is incremented after the With
                ' block finishes.
                intCnt = intCnt + 1
            Next

        Catch ex As Exception

            sErr = ex.Message
            WriteLogFile("Err:MeasCondition:GetData:" & ex.Message)
            Return False

        Finally

            myDataSet.Dispose()
            ' Set in Finally so it is reported even on failure. If the third row fails to convert,
            ' lnCnt is 2 and the method returns False.
            lnCnt = intCnt

        End Try

        Return True
    End Function

End Class
