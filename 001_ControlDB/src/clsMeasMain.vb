' Reads and writes rows of the MeasMain table over an OleDb connection supplied through sqlCn.
' Row-by-row reading shares one OleDbDataReader in sqlDr: CreateRecordSet opens it, Read advances
' it, the read-only properties return columns of the current row, and CloseReader ends it.
' InsertRecord, DeleteRecord and UpdateRecord build SQL text and bind text columns as positional
' parameters, while UpdateRecord2, GetData and PutData work through a DataSet and
' OleDbDataAdapter. Option Strict Off is needed because the properties and GetData turn column
' values into strings and let them convert implicitly back to Long, Date, Integer or Boolean. On
' an exception each database method puts the message in sErr, logs it and returns False.
Option Strict Off
Option Explicit On 

Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb

Public Class clsMeasMain

    ''' <summary>
    ''' CreateRecordSet and GetData append the caller's condition after a space, so the condition
    ''' has to carry its own WHERE or ORDER BY keyword.
    ''' </summary>
    Private Const SelectSQL As String = "SELECT * FROM MeasMain"
    Private Const DeleteSQL As String = "DELETE FROM MeasMain"
    Private Const InsertSQL As String = "INSERT INTO MeasMain (PatientID,MeasDateTime,MeasMach,ModeCSV,StartAll,PeriodAll,StartPart,PeriodPart,DataSelected,RiseTime,BedTime,LastSelected,CreateUserName,UpdateUserName) VALUES ("
    Private Const UpdateSQL As String = "UPDATE MeasMain SET "

    ''' <summary>
    ''' Names the DataTable inside each DataSet, so Fill, Tables(...) and Update all find the same
    ''' table.
    ''' </summary>
    Private Const TBL_NAME As String = "MeasMain"

    ''' <summary>
    ''' Starts as an empty connection. Everything here uses whatever connection sqlCn later assigns.
    ''' </summary>
    Private sqlConn As New OleDbConnection
    ''' <summary>
    ''' Set by CreateRecordSet and read by Read, HasRows, FieldCount, CloseReader and every column
    ''' property. Until CreateRecordSet succeeds it is Nothing, and those members throw.
    ''' </summary>
    Private sqlDr As OleDbDataReader


    ''' <summary>
    ''' Returns a value from the reader's current row, so Read must have returned True first.
    ''' Prefixing "" turns the value into a string, and Option Strict Off converts it to the
    ''' property type. A DBNull column becomes "", which converts only for String properties. For
    ''' numeric, Date or Boolean properties the column must hold a value.
    ''' </summary>
    Public ReadOnly Property ID() As Long
        Get
            ID = "" & sqlDr.Item("ID")
        End Get
    End Property
    Public ReadOnly Property PatientID() As Long
        Get
            PatientID = "" & sqlDr.Item("PatientID")
        End Get
    End Property
    Public ReadOnly Property MeasDateTime() As Date
        Get
            MeasDateTime = "" & sqlDr.Item("MeasDateTime")
        End Get
    End Property
    Public ReadOnly Property MeasMach() As String
        Get
            MeasMach = "" & sqlDr.Item("MeasMach")
        End Get
    End Property
    Public ReadOnly Property ModeCSV() As String
        Get
            ModeCSV = "" & sqlDr.Item("ModeCSV")
        End Get
    End Property
    ''' <summary>
    ''' AnalyzeMode is not written by InsertRecord, so a freshly inserted row holds whatever the
    ''' database put there.
    ''' </summary>
    Public ReadOnly Property AnalyzeMode() As Integer
        Get
            AnalyzeMode = "" & sqlDr.Item("AnalyzeMode")
        End Get
    End Property
    Public ReadOnly Property StartAll() As Date
        Get
            ' Unlike the other columns, a null StartAll is mapped to Nothing, which becomes the
            ' default Date value, so a missing start time reads back without an error.
            StartAll = IIf(IsDBNull(sqlDr.Item("StartAll")), Nothing, sqlDr.Item("StartAll"))
        End Get
    End Property
    Public ReadOnly Property PeriodAll() As Long
        Get
            PeriodAll = "" & sqlDr.Item("PeriodAll")
        End Get
    End Property
    Public ReadOnly Property StartPart() As Date
        Get
            StartPart = IIf(IsDBNull(sqlDr.Item("StartPart")), Nothing, sqlDr.Item("StartPart"))
        End Get
    End Property
    Public ReadOnly Property PeriodPart() As Long
        Get
            PeriodPart = "" & sqlDr.Item("PeriodPart")
        End Get
    End Property
    Public ReadOnly Property H1Amin() As Integer
        Get
            H1Amin = "" & sqlDr.Item("H1Amin")
        End Get
    End Property
    Public ReadOnly Property H1Amax() As Integer
        Get
            H1Amax = "" & sqlDr.Item("H1Amax")
        End Get
    End Property

    Public ReadOnly Property H2Amin() As Integer
        Get
            H2Amin = "" & sqlDr.Item("H2Amin")
        End Get
    End Property
    Public ReadOnly Property H2Amax() As Integer
        Get
            H2Amax = "" & sqlDr.Item("H2Amax")
        End Get
    End Property

    Public ReadOnly Property H1Pmin() As Integer
        Get
            H1Pmin = "" & sqlDr.Item("H1Pmin")
        End Get
    End Property
    Public ReadOnly Property H1Pmax() As Integer
        Get
            H1Pmax = "" & sqlDr.Item("H1Pmax")
        End Get
    End Property
    Public ReadOnly Property H2Pmin() As Integer
        Get
            H2Pmin = "" & sqlDr.Item("H2Pmin")
        End Get
    End Property

    Public ReadOnly Property H2Pmax() As Integer
        Get
            H2Pmax = "" & sqlDr.Item("H2Pmax")
        End Get
    End Property

    Public ReadOnly Property Val1A() As Integer
        Get
            Val1A = "" & sqlDr.Item("Val1A")
        End Get
    End Property

    Public ReadOnly Property Val2A() As Integer
        Get
            Val2A = "" & sqlDr.Item("Val2A")
        End Get
    End Property

    Public ReadOnly Property Val1P() As Integer
        Get
            Val1P = "" & sqlDr.Item("Val1P")
        End Get
    End Property

    Public ReadOnly Property Val2P() As Integer
        Get
            Val2P = "" & sqlDr.Item("Val2P")
        End Get
    End Property

    ''' <summary>
    ''' A Boolean column concatenates to "True" or "False", and that string converts back to the
    ''' matching Boolean.
    ''' </summary>
    Public ReadOnly Property DataSelected() As Boolean
        Get
            DataSelected = "" & sqlDr.Item("DataSelected")
        End Get
    End Property
    Public ReadOnly Property RiseTime() As String
        Get
            RiseTime = "" & sqlDr.Item("RiseTime")
        End Get
    End Property
    Public ReadOnly Property BedTime() As String
        Get
            BedTime = "" & sqlDr.Item("BedTime")
        End Get
    End Property
    Public ReadOnly Property FirstPrs() As String
        Get
            FirstPrs = "" & sqlDr.Item("FirstPrs")
        End Get
    End Property
    Public ReadOnly Property CuffSize() As String
        Get
            CuffSize = "" & sqlDr.Item("CuffSize")
        End Get
    End Property
    Public ReadOnly Property RecorderID() As String
        Get
            RecorderID = "" & sqlDr.Item("RecorderID")
        End Get
    End Property
    Public ReadOnly Property BuzzerMode() As Boolean
        Get
            BuzzerMode = "" & sqlDr.Item("BuzzerMode")
        End Get
    End Property
    Public ReadOnly Property DispMode() As Boolean
        Get
            DispMode = "" & sqlDr.Item("DispMode")
        End Get
    End Property
    Public ReadOnly Property MeasMode() As Integer
        Get
            MeasMode = "" & sqlDr.Item("MeasMode")
        End Get
    End Property
    Public ReadOnly Property LastSelected() As Boolean
        Get
            LastSelected = "" & sqlDr.Item("LastSelected")
        End Get
    End Property

    Public ReadOnly Property CreateUserName() As String
        Get
            CreateUserName = "" & sqlDr.Item("CreateUserName")
        End Get
    End Property
    Public ReadOnly Property UpdateUserName() As String
        Get
            UpdateUserName = "" & sqlDr.Item("UpdateUserName")
        End Get
    End Property
    Public ReadOnly Property CreateDateTime() As Date
        Get
            CreateDateTime = "" & sqlDr.Item("CreateDateTime")
        End Get
    End Property
    Public ReadOnly Property UpdateDateTime() As Date
        Get
            UpdateDateTime = "" & sqlDr.Item("UpdateDateTime")
        End Get
    End Property


    ''' <summary>
    ''' Must be set before any database method is called. It is Friend, so only code in the same
    ''' assembly can supply the connection.
    ''' </summary>
    Friend WriteOnly Property sqlCn() As OleDbConnection
        Set(ByVal Value As OleDbConnection)
            sqlConn = Value
        End Set
    End Property

    ''' <summary>
    ''' Counts the columns of the SELECT *, which is every column of MeasMain.
    ''' </summary>
    Public ReadOnly Property FieldCount() As Integer
        Get
            FieldCount = sqlDr.FieldCount()
        End Get
    End Property

    Public ReadOnly Property HasRows() As Boolean
        Get
            ' Checking IsClosed first lets HasRows return False after CloseReader rather than
            ' throwing.
            If sqlDr.IsClosed = True Then
                HasRows = False
                Exit Property
            End If
            HasRows = sqlDr.HasRows
        End Get
    End Property

    ''' <summary>
    ''' Opens the reader that the Read and property members use. The connection given to sqlCn must
    ''' already be open, because ExecuteReader does not open it.
    ''' </summary>
    Public Function CreateRecordSet(Optional ByVal sCondition As String = "", Optional ByRef sErr As String = "") As Boolean
        Dim sqlCmd As OleDbCommand

        Try
            ' The condition is pasted into the SQL text as-is. For example, "WHERE PatientID = 3"
            ' gives "SELECT * FROM MeasMain WHERE PatientID = 3", and an empty condition selects
            ' every row.
            sqlCmd = New OleDbCommand(clsMeasMain.SelectSQL & " " & sCondition, sqlConn)
            sqlDr = sqlCmd.ExecuteReader

        Catch objErr As Exception
            sErr = objErr.Message
            Call modCommon.WriteLogFile("Err:MeasMain:CreateRecordSet:" & objErr.Message)
            Return False
        Finally
            ' If the constructor threw, sqlCmd is still Nothing, so it is disposed only when one
            ' was created.
            If IsNothing(sqlCmd) = False Then
                sqlCmd.Dispose()
            End If
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Ends the current result set. HasRows then reports False, and CreateRecordSet can open a new
    ''' reader.
    ''' </summary>
    Public Function CloseReader(Optional ByRef sErr As String = "") As Boolean
        Try
            sqlDr.Close()
        Catch objErr As Exception
            sErr = objErr.Message
            Call modCommon.WriteLogFile("Err:MeasMain:CloseReader:" & objErr.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Returns True while a row is current. It returns False at the end of the results and also on
    ''' an error, so callers tell these apart by sErr.
    ''' </summary>
    Public Function Read(Optional ByRef sErr As String = "") As Boolean
        Try
            Return sqlDr.Read()
        Catch objErr As Exception
            sErr = objErr.Message
            Call modCommon.WriteLogFile("Err:MeasMain:Read:" & objErr.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Only the 14 columns named in InsertSQL are written. Text values go in as parameters, and the
    ''' rest are formatted into the SQL text by ChgObjToSqlStr.
    ''' </summary>
    Public Function InsertRecord(ByVal tData As tMeasMain, Optional ByRef sErr As String = "") As Boolean
        Dim sqlCmd As OleDbCommand
        Dim sSQL As String

        Try
            ' tData is passed ByVal, so this changes only the local copy. Every inserted row gets
            ' LastSelected True whatever the caller passed.
            tData.LastSelected = True
            sqlCmd = New OleDbCommand
            sqlCmd.Connection = sqlConn
            ' The pieces are joined left to right, so each SqlTextParam call adds its parameter in
            ' the same order its "?" appears. OleDb matches parameters to placeholders by position
            ' only, so reordering these lines would shift text values into the wrong columns.
            sSQL = clsMeasMain.InsertSQL & _
                    modCommon.ChgObjToSqlStr(tData.PatientID) & _
                    modCommon.ChgObjToSqlStr(tData.MeasDateTime) & _
                    SqlTextParam(sqlCmd, tData.MeasMach) & _
                    SqlTextParam(sqlCmd, tData.ModeCSV) & _
                    modCommon.ChgObjToSqlStr(tData.StartAll) & _
                    modCommon.ChgObjToSqlStr(tData.PeriodAll) & _
                    modCommon.ChgObjToSqlStr(tData.StartPart) & _
                    modCommon.ChgObjToSqlStr(tData.PeriodPart) & _
                    modCommon.ChgObjToSqlStr(tData.DataSelected) & _
                    SqlTextParam(sqlCmd, tData.RiseTime) & _
                    SqlTextParam(sqlCmd, tData.BedTime) & _
                    modCommon.ChgObjToSqlStr(tData.LastSelected) & _
                    SqlTextParam(sqlCmd, tData.CreateUserName) & _
                    SqlTextParam(sqlCmd, tData.UpdateUserName)
            ' The last value comes from SqlTextParam, which always ends with a comma. That comma
            ' becomes a space before the closing parenthesis, giving e.g. "...?,? );".
            If Mid(sSQL, sSQL.Length, 1) = "," Then
                Mid(sSQL, sSQL.Length, 1) = " "
            End If
            sSQL &= ");"
            sqlCmd.CommandText = sSQL
            sqlCmd.ExecuteNonQuery()
        Catch objErr As Exception
            sErr = objErr.Message
            Call modCommon.WriteLogFile("Err:MeasMain:InsertRecord:" & objErr.Message)
            Return False
        Finally
            If IsNothing(sqlCmd) = False Then
                sqlCmd.Dispose()
            End If
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Filters combine with AND, and any argument left empty is ignored. With all three empty the
    ''' statement has no WHERE clause and removes every row of MeasMain.
    ''' </summary>
    Public Function DeleteRecord(Optional ByVal sID As String = "", Optional ByVal sPatientID As String = "", Optional ByVal sMeasDateTime As String = "", Optional ByRef sErr As String = "") As Boolean
        Dim sqlCmd As OleDbCommand
        Dim sSQL As String
        Dim sCondition As String

        Try
            ' Comparing a string with Nothing in VB treats Nothing as "", so both skip this block,
            ' and the Trim test also skips whitespace-only input. CLng throws on non-numeric text;
            ' the Catch then sets sErr. Example: sID "5" and sPatientID " 12 " give "DELETE FROM
            ' MeasMain WHERE ID = 5 AND PatientID = 12".
            If sID <> Nothing Then
                If sID.Trim <> Nothing Then
                    sCondition = sCondition & "ID = " & CLng(sID.Trim)
                End If
            End If

            If sPatientID <> Nothing Then
                If sPatientID.Trim <> Nothing Then
                    sCondition = sCondition & VB.IIf(sCondition = "", "", " AND ") & "PatientID = " & CLng(sPatientID.Trim)
                End If
            End If

            If sMeasDateTime <> Nothing Then
                ' A date string that IsDate rejects returns False before any SQL runs. sErr stays
                ' unchanged and nothing is logged.
                If IsDate(sMeasDateTime) = False Then
                    DeleteRecord = False
                    Exit Function
                Else
                    If sMeasDateTime.Trim <> Nothing Then
                        sCondition = sCondition & VB.IIf(sCondition = "", "", " AND ") & "MeasDateTime = " & modCommon.ChgObjToSqlStr(CDate(sMeasDateTime))
                    End If
                End If
            End If

            ' Without conditions the IIf adds nothing, so the statement is the bare DELETE.
            sSQL = clsMeasMain.DeleteSQL & VB.IIf(sCondition = "", "", " WHERE " & sCondition)
            sqlCmd = New OleDbCommand(sSQL, sqlConn)
            sqlCmd.ExecuteNonQuery()

        Catch objErr As Exception
            sErr = objErr.Message
            Call modCommon.WriteLogFile("Err:MeasMain:DeleteRecord:" & objErr.Message)
            Return False
        Finally
            If IsNothing(sqlCmd) = False Then
                sqlCmd.Dispose()
            End If
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Overwrites every listed column of each matching row with tData, and stamps UpdateDateTime
    ''' with the current time. ID, CreateUserName and CreateDateTime are not touched. The filters
    ''' follow the same rules as DeleteRecord, so empty filters update the whole table.
    ''' </summary>
    Public Function UpdateRecord(ByVal tData As tMeasMain, Optional ByVal sID As String = "", Optional ByVal sPatientID As String = "", Optional ByVal sMeasDateTime As String = "", Optional ByRef sErr As String = "") As Boolean
        Dim sqlCmd As OleDbCommand
        Dim sCondition, sSQL As String

        ' The command is created before the SQL text, because SqlTextParam has to attach
        ' parameters to it while the SET list is being built.
        sqlCmd = New OleDbCommand
        ' The column names are followed directly by the formatted value, and text columns get "?,"
        ' from SqlTextParam, so consecutive assignments are separated by those trailing commas.
        ' The WHERE clause added later is plain text with no "?", so the parameter order still
        ' matches the placeholders.
        sSQL = clsMeasMain.UpdateSQL & _
                    "PatientID = " & modCommon.ChgObjToSqlStr(tData.PatientID) & _
                    "MeasDateTime = " & modCommon.ChgObjToSqlStr(tData.MeasDateTime) & _
                    "MeasMach = " & SqlTextParam(sqlCmd, tData.MeasMach) & _
                    "ModeCSV = " & SqlTextParam(sqlCmd, tData.ModeCSV) & _
                    "AnalyzeMode = " & modCommon.ChgObjToSqlStr(tData.AnalyzeMode) & _
                    "StartAll = " & modCommon.ChgObjToSqlStr(tData.StartAll) & _
                    "PeriodAll = " & modCommon.ChgObjToSqlStr(tData.PeriodAll) & _
                    "StartPart = " & modCommon.ChgObjToSqlStr(tData.StartPart) & _
                    "PeriodPart = " & modCommon.ChgObjToSqlStr(tData.PeriodPart) & _
                    "H1Amin = " & modCommon.ChgObjToSqlStr(tData.H1Amin) & _
                    "H1Amax = " & modCommon.ChgObjToSqlStr(tData.H1Amax) & _
                    "H2Amin = " & modCommon.ChgObjToSqlStr(tData.H2Amin) & _
                    "H2Amax = " & modCommon.ChgObjToSqlStr(tData.H2Amax) & _
                    "H1Pmin = " & modCommon.ChgObjToSqlStr(tData.H1Pmin) & _
                    "H1Pmax = " & modCommon.ChgObjToSqlStr(tData.H1Pmax) & _
                    "H2Pmin = " & modCommon.ChgObjToSqlStr(tData.H2Pmin) & _
                    "H2Pmax = " & modCommon.ChgObjToSqlStr(tData.H2Pmax) & _
                    "Val1A = " & modCommon.ChgObjToSqlStr(tData.Val1A) & _
                    "Val2A = " & modCommon.ChgObjToSqlStr(tData.Val2A) & _
                    "Val1P = " & modCommon.ChgObjToSqlStr(tData.Val1P) & _
                    "Val2P = " & modCommon.ChgObjToSqlStr(tData.Val2P) & _
                    "DataSelected = " & modCommon.ChgObjToSqlStr(tData.DataSelected) & _
                    "RiseTime = " & SqlTextParam(sqlCmd, tData.RiseTime) & _
                    "BedTime = " & SqlTextParam(sqlCmd, tData.BedTime) & _
                    "FirstPrs = " & SqlTextParam(sqlCmd, tData.FirstPrs) & _
                    "CuffSize = " & SqlTextParam(sqlCmd, tData.CuffSize) & _
                    "RecorderID = " & SqlTextParam(sqlCmd, tData.RecorderID) & _
                    "BuzzerMode = " & modCommon.ChgObjToSqlStr(tData.BuzzerMode) & _
                    "DispMode = " & modCommon.ChgObjToSqlStr(tData.DispMode) & _
                    "MeasMode = " & modCommon.ChgObjToSqlStr(tData.MeasMode) & _
                    "LastSelected = " & modCommon.ChgObjToSqlStr(tData.LastSelected) & _
                    "UpdateUserName = " & SqlTextParam(sqlCmd, tData.UpdateUserName) & _
                    "UpdateDateTime = " & modCommon.ChgObjToSqlStr(Now)

        ' If the SET list ends with a comma, it is blanked so that the WHERE clause can follow.
        If Mid(sSQL, sSQL.Length, 1) = "," Then
            Mid(sSQL, sSQL.Length, 1) = " "
        End If
        ' From here on, conversion errors in the filters, and the database call itself, end in the
        ' Catch and return False with sErr set.
        Try
        If sID <> Nothing Then
            If sID.Trim <> Nothing Then
                sCondition = sCondition & "ID = " & CLng(sID.Trim)
            End If
        End If

        If sPatientID <> Nothing Then
            If sPatientID.Trim <> Nothing Then
                sCondition = sCondition & VB.IIf(sCondition = "", "", " AND ") & "PatientID = " & CLng(sPatientID.Trim)
            End If
        End If

        If sMeasDateTime <> Nothing Then
            If IsDate(sMeasDateTime) = False Then
                Return False
            Else
                If sMeasDateTime.Trim <> Nothing Then
                    sCondition = sCondition & VB.IIf(sCondition = "", "", " AND ") & "MeasDateTime = " & modCommon.ChgObjToSqlStr(CDate(sMeasDateTime))
                End If
            End If
        End If
        ' sSQL already holds the SET list, so the condition is appended after a leading space.
        ' With no filters, no WHERE is added.
        sSQL &= VB.IIf(sCondition = "", "", " WHERE " & sCondition)

        If Mid(sSQL, sSQL.Length, 1) = "," Then
            Mid(sSQL, sSQL.Length, 1) = " "
        End If

            ' The connection is attached only now. The parameters already sit on sqlCmd in
            ' placeholder order.
            sqlCmd.Connection = sqlConn
            sqlCmd.CommandText = sSQL
            sqlCmd.ExecuteNonQuery()
        Catch objErr As Exception
            sErr = objErr.Message
            Call modCommon.WriteLogFile("Err:MeasMain:UpdateRecord:" & objErr.Message)
            Return False
        Finally
            If IsNothing(sqlCmd) = False Then
                sqlCmd.Dispose()
            End If
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Has the same effect as UpdateRecord, but it loads the matching rows into a DataSet, edits
    ''' them, and lets an OleDbCommandBuilder generate the UPDATE. That generated statement needs
    ''' the SELECT to return a primary key of MeasMain. Values are assigned as typed objects, so no
    ''' SQL text formatting is involved for the new values.
    ''' </summary>
    Public Function UpdateRecord2(ByVal tData As tMeasMain, Optional ByVal sID As String = "", Optional ByVal sPatientID As String = "", Optional ByVal sMeasDateTime As String = "", Optional ByRef sErr As String = "") As Boolean


        Dim dsMeasMain As New DataSet
        Dim drMeasMain As DataRow
        Dim adMeasMain As OleDbDataAdapter
        Dim cbMeasMain As OleDbCommandBuilder
        Dim sCondition As String
        Dim sSQL As String

        Try
            If sID <> Nothing Then
                If sID.Trim <> Nothing Then
                    sCondition = sCondition & "ID = " & CLng(sID.Trim)
                End If
            End If

            If sPatientID <> Nothing Then
                If sPatientID.Trim <> Nothing Then
                    sCondition = sCondition & VB.IIf(sCondition = "", "", " AND ") & "PatientID = " & CLng(sPatientID.Trim)
                End If
            End If

            If sMeasDateTime <> Nothing Then
                If IsDate(sMeasDateTime) = False Then
                    Return False
                Else
                    If sMeasDateTime.Trim <> Nothing Then
                        sCondition = sCondition & VB.IIf(sCondition = "", "", " AND ") & "MeasDateTime = " & modCommon.ChgObjToSqlStr(CDate(sMeasDateTime))
                    End If
                End If
            End If
            ' sSQL starts as Nothing, which concatenates as "". The result is either "" or " WHERE
            ' ..." with its own leading space, which is why the next line joins it to SelectSQL
            ' without a separator.
            sSQL &= VB.IIf(sCondition = "", "", " WHERE " & sCondition)

            ' Fill opens and closes the connection itself if it is closed. It loads only the rows
            ' the filters match, or every row when no filter was given.
            adMeasMain = New OleDbDataAdapter(clsMeasMain.SelectSQL & sSQL, sqlConn)
            adMeasMain.Fill(dsMeasMain, clsMeasMain.TBL_NAME)
            ' Once created, the builder supplies the adapter's UPDATE command. Update would fail
            ' without it, because the adapter only has a SELECT.
            cbMeasMain = New OleDbCommandBuilder(adMeasMain)

            ' Every matching row gets the same values. A filter matching several rows, such as
            ' PatientID alone, makes them identical except for ID and the creation fields.
            For Each drMeasMain In dsMeasMain.Tables(TBL_NAME).Rows
                drMeasMain.BeginEdit()
                drMeasMain("PatientID") = tData.PatientID
                drMeasMain("MeasDateTime") = tData.MeasDateTime
                drMeasMain("MeasMach") = tData.MeasMach
                drMeasMain("ModeCSV") = tData.ModeCSV
                drMeasMain("AnalyzeMode") = tData.AnalyzeMode
                drMeasMain("StartAll") = tData.StartAll
                drMeasMain("PeriodAll") = tData.PeriodAll
                drMeasMain("StartPart") = tData.StartPart
                drMeasMain("PeriodPart") = tData.PeriodPart
                drMeasMain("H1Amin") = tData.H1Amin
                drMeasMain("H1Amax") = tData.H1Amax
                drMeasMain("H2Amin") = tData.H2Amin
                drMeasMain("H2Amax") = tData.H2Amax
                drMeasMain("H1Pmin") = tData.H1Pmin
                drMeasMain("H1Pmax") = tData.H1Pmax
                drMeasMain("H2Pmin") = tData.H2Pmin
                drMeasMain("H2Pmax") = tData.H2Pmax
                drMeasMain("Val1A") = tData.Val1A
                drMeasMain("Val2A") = tData.Val2A
                drMeasMain("Val1P") = tData.Val1P
                drMeasMain("Val2P") = tData.Val2P
                drMeasMain("DataSelected") = tData.DataSelected
                drMeasMain("RiseTime") = tData.RiseTime
                drMeasMain("BedTime") = tData.BedTime
                drMeasMain("FirstPrs") = tData.FirstPrs
                drMeasMain("CuffSize") = tData.CuffSize
                drMeasMain("RecorderID") = tData.RecorderID
                drMeasMain("BuzzerMode") = tData.BuzzerMode
                drMeasMain("DispMode") = tData.DispMode
                drMeasMain("MeasMode") = tData.MeasMode
                drMeasMain("LastSelected") = tData.LastSelected
                drMeasMain("UpdateUserName") = tData.UpdateUserName
                ' Now is read separately for each row, so rows in one call can differ slightly in
                ' UpdateDateTime.
                drMeasMain("UpdateDateTime") = Now
                drMeasMain.EndEdit()
            Next
            ' Sends one UPDATE per modified row. Rows already sent stay changed if a later one
            ' fails, because no transaction is used here.
            adMeasMain.Update(dsMeasMain, clsMeasMain.TBL_NAME)

        Catch objErr As Exception
            sErr = objErr.Message
            Call modCommon.WriteLogFile("Err:MeasMain:UpdateRecord2:" & objErr.Message)
            Return False
        Finally
            dsMeasMain.Dispose()
        End Try
        Return True
    End Function


    ''' <summary>
    ''' Copies every row matching sCondition, a raw clause as in CreateRecordSet, into tData
    ''' starting at index 0, and returns how many were copied in lnCnt.
    ''' </summary>
    Public Function GetData(ByVal sCondition As String, ByRef tData() As tMeasMain, ByRef lnCnt As Long, Optional ByRef sErr As String = "") As Boolean
        Dim adMeasMain As OleDbDataAdapter
        Dim cbMeasMain As OleDbCommandBuilder
        Dim dsMeasMain As New DataSet
        Dim drMeasMain As DataRow
        Dim iCnt As Integer

        Try
            ' Get the DataAdapter
            adMeasMain = New OleDbDataAdapter(clsMeasMain.SelectSQL & " " & sCondition, sqlConn)
            ' Fill the DataSet
            adMeasMain.Fill(dsMeasMain, clsMeasMain.TBL_NAME)

            cbMeasMain = New OleDbCommandBuilder(adMeasMain)

            For Each drMeasMain In dsMeasMain.Tables(TBL_NAME).Rows
                ' The array grows by one element per row while existing entries are kept. For 3
                ' rows it ends as tData(0) to tData(2), with lnCnt = 3. With no rows, tData is
                ' left as the caller passed it and lnCnt is 0.
                ReDim Preserve tData(iCnt)
                With tData(iCnt)
                    .ID = "" & drMeasMain("ID")
                    .PatientID = "" & drMeasMain("PatientID")
                    .MeasDateTime = "" & drMeasMain("MeasDateTime")
                    .MeasMach = "" & drMeasMain("MeasMach")
                    .ModeCSV = "" & drMeasMain("ModeCSV")
                    .AnalyzeMode = "" & drMeasMain("AnalyzeMode")
                    ' Only StartAll and StartPart map DBNull to the default Date. Every other
                    ' column goes through a string, so a null in a numeric, Date or Boolean column
                    ' throws and stops the copy.
                    .StartAll = IIf(IsDBNull(drMeasMain.Item("StartAll")), Nothing, drMeasMain.Item("StartAll"))
                    .PeriodAll = "" & drMeasMain("PeriodAll")
                    .StartPart = IIf(IsDBNull(drMeasMain.Item("StartPart")), Nothing, drMeasMain.Item("StartPart"))
                    .PeriodPart = "" & drMeasMain("PeriodPart")
                    .H1Amin = "" & drMeasMain("H1Amin")
                    .H1Amax = "" & drMeasMain("H1Amax")
                    .H2Amin = "" & drMeasMain("H2Amin")
                    .H2Amax = "" & drMeasMain("H2Amax")
                    .H1Pmin = "" & drMeasMain("H1Pmin")
                    .H1Pmax = "" & drMeasMain("H1Pmax")
                    .H2Pmin = "" & drMeasMain("H2Pmin")
                    .H2Pmax = "" & drMeasMain("H2Pmax")
                    .Val1A = "" & drMeasMain("Val1A")
                    .Val2A = "" & drMeasMain("Val2A")
                    .Val1P = "" & drMeasMain("Val1P")
                    .Val2P = "" & drMeasMain("Val2P")
                    .DataSelected = "" & drMeasMain("DataSelected")
                    .RiseTime = "" & drMeasMain("RiseTime")
                    .BedTime = "" & drMeasMain("BedTime")
                    .FirstPrs = "" & drMeasMain("FirstPrs")
                    .CuffSize = "" & drMeasMain("CuffSize")
                    .RecorderID = "" & drMeasMain("RecorderID")
                    .BuzzerMode = "" & drMeasMain("BuzzerMode")
                    .DispMode = "" & drMeasMain("DispMode")
                    .MeasMode = "" & drMeasMain("MeasMode")
                    .LastSelected = "" & drMeasMain("LastSelected")
                    .CreateUserName = "" & drMeasMain("CreateUserName")
                    .UpdateUserName = "" & drMeasMain("UpdateUserName")
                    .CreateDateTime = "" & drMeasMain("CreateDateTime")
                    .UpdateDateTime = "" & drMeasMain("UpdateDateTime")
                End With
                iCnt = iCnt + 1
            Next

        Catch objErr As Exception
            sErr = objErr.Message
            Call modCommon.WriteLogFile("Err:MeasMain:GetData:" & objErr.Message)
            Return False
        Finally
            dsMeasMain.Dispose()
            ' This runs in Finally, so lnCnt is set even on failure. It then tells how many
            ' entries were filled before the error.
            lnCnt = iCnt
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Inserts one new row per element of tData. The insert is done by filling the table's schema
    ''' and rows, adding new DataRows, and letting the command builder's INSERT send only those
    ''' added rows. ID in tData is not used.
    ''' </summary>
    Public Function PutData(ByRef tData() As tMeasMain, Optional ByRef sErr As String = "") As Boolean
        Dim adMeasMain As OleDbDataAdapter
        Dim cbMeasMain As OleDbCommandBuilder
        Dim dsMeasMain As New DataSet
        Dim dtMeasMain As New DataTable
        Dim drMeasMain As DataRow
        ' Captured once, so MeasDateTime, CreateDateTime and UpdateDateTime are the same instant
        ' for every row in this call. The values in tData for those three fields are ignored.
        Dim dtNow As Date = Now
        Dim lnCnt As Long

        Try
            ' Get the DataAdapter
            adMeasMain = New OleDbDataAdapter(clsMeasMain.SelectSQL, sqlConn)
            ' Fill the DataSet
            adMeasMain.Fill(dsMeasMain, clsMeasMain.TBL_NAME)
            ' The DataTable takes its column names and types from the Fill, so the NewRow calls
            ' below get the right columns.
            dtMeasMain = dsMeasMain.Tables(TBL_NAME)

            ' Iterates from the array's lower to upper bound. A tData of Nothing makes LBound
            ' throw, which is reported as a failure.
            For lnCnt = LBound(tData) To UBound(tData)
                drMeasMain = dtMeasMain.NewRow
                drMeasMain("PatientID") = tData(lnCnt).PatientID
                ' MeasDateTime comes from the call time, not from tData.MeasDateTime.
                drMeasMain("MeasDateTime") = dtNow
                drMeasMain("MeasMach") = tData(lnCnt).MeasMach
                drMeasMain("ModeCSV") = tData(lnCnt).ModeCSV
                drMeasMain("AnalyzeMode") = tData(lnCnt).AnalyzeMode
                drMeasMain("StartAll") = tData(lnCnt).StartAll
                drMeasMain("PeriodAll") = tData(lnCnt).PeriodAll
                drMeasMain("StartPart") = tData(lnCnt).StartPart
                drMeasMain("PeriodPart") = tData(lnCnt).PeriodPart
                drMeasMain("H1Amin") = tData(lnCnt).H1Amin
                drMeasMain("H1Amax") = tData(lnCnt).H1Amax
                drMeasMain("H2Amin") = tData(lnCnt).H2Amin
                drMeasMain("H2Amax") = tData(lnCnt).H2Amax
                drMeasMain("H1Pmin") = tData(lnCnt).H1Pmin
                drMeasMain("H1Pmax") = tData(lnCnt).H1Pmax
                drMeasMain("H2Pmin") = tData(lnCnt).H2Pmin
                drMeasMain("H2Pmax") = tData(lnCnt).H2Pmax
                drMeasMain("Val1A") = tData(lnCnt).Val1A
                drMeasMain("Val2A") = tData(lnCnt).Val2A
                drMeasMain("Val1P") = tData(lnCnt).Val1P
                drMeasMain("Val2P") = tData(lnCnt).Val2P
                drMeasMain("DataSelected") = tData(lnCnt).DataSelected
                drMeasMain("RiseTime") = tData(lnCnt).RiseTime
                drMeasMain("BedTime") = tData(lnCnt).BedTime
                drMeasMain("FirstPrs") = tData(lnCnt).FirstPrs
                drMeasMain("CuffSize") = tData(lnCnt).CuffSize
                drMeasMain("RecorderID") = tData(lnCnt).RecorderID
                drMeasMain("BuzzerMode") = tData(lnCnt).BuzzerMode
                drMeasMain("DispMode") = tData(lnCnt).DispMode
                drMeasMain("MeasMode") = tData(lnCnt).MeasMode
                drMeasMain("LastSelected") = tData(lnCnt).LastSelected
                drMeasMain("CreateUserName") = tData(lnCnt).CreateUserName
                drMeasMain("UpdateUserName") = tData(lnCnt).UpdateUserName
                drMeasMain("CreateDateTime") = dtNow
                drMeasMain("UpdateDateTime") = dtNow

                ' Rows from Fill are Unchanged, and these are Added, so Update later only inserts.
                dtMeasMain.Rows.Add(drMeasMain)
            Next

            ' Builder creation must precede Update, which needs the INSERT command the builder
            ' supplies.
            cbMeasMain = New OleDbCommandBuilder(adMeasMain)
            adMeasMain.Update(dsMeasMain, clsMeasMain.TBL_NAME)

        Catch objErr As Exception
            sErr = objErr.Message
            Call modCommon.WriteLogFile("Err:MeasMain:PutData:" & objErr.Message)
            Return False
        Finally
            dsMeasMain.Dispose()
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Adds one VarWChar parameter to sqlCmd and returns "?," as its placeholder, with the comma
    ''' needed by the list being built. Nothing is stored as DBNull, while "" stays an empty string.
    ''' Callers rely on one parameter per call, in text order.
    ''' </summary>
    Private Function SqlTextParam(ByVal sqlCmd As OleDbCommand, ByVal sValue As String) As String
        Dim prm As New OleDbParameter("?", OleDbType.VarWChar)
        If sValue Is Nothing Then
            prm.Value = DBNull.Value
        Else
            prm.Value = sValue
        End If
        sqlCmd.Parameters.Add(prm)
        Return "?,"
    End Function
    ''' <summary>
    ''' Holds one MeasMain row with one field per column. GetData fills it, and InsertRecord,
    ''' UpdateRecord, UpdateRecord2 and PutData read from it. It is a value type, so passing it
    ''' ByVal hands each method its own copy.
    ''' </summary>
    Public Structure tMeasMain
        Public ID As Long
        Public PatientID As Long
        Public MeasDateTime As Date
        Public MeasMach As String
        Public ModeCSV As String
        Public AnalyzeMode As Integer
        Public StartAll As Date
        Public PeriodAll As Long
        Public StartPart As Date
        Public PeriodPart As Long
        Public H1Amin As Integer
        Public H1Amax As Integer
        Public H2Amin As Integer
        Public H2Amax As Integer
        Public H1Pmin As Integer
        Public H1Pmax As Integer
        Public H2Pmin As Integer
        Public H2Pmax As Integer
        Public Val1A As Integer
        Public Val2A As Integer
        Public Val1P As Integer
        Public Val2P As Integer
        Public DataSelected As Boolean
        Public RiseTime As String
        Public BedTime As String
        Public FirstPrs As String
        Public CuffSize As String
        Public RecorderID As String
        Public BuzzerMode As Boolean
        Public DispMode As Boolean
        Public MeasMode As Integer
        Public LastSelected As Boolean
        Public CreateUserName As String
        Public UpdateUserName As String
        Public CreateDateTime As Date
        Public UpdateDateTime As Date
    End Structure

End Class
