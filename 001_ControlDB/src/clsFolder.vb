Option Explicit On

Imports System
Imports ADODB
Imports System.Data.OleDb

''' <summary>
''' Wraps the Folder table over one OleDb connection, following the same pattern as the DBVersion
''' wrapper. CreateRecordSet and GetData take a caller-supplied clause that is appended to the
''' SELECT. Failures return False, fill sErr and are logged.
''' </summary>
Public Class clsFolder

    ''' <summary>
    ''' One Folder row as GetData returns it; the write routines take separate arguments instead of
    ''' this structure.
    ''' </summary>
    Public Structure tFolder
        Dim ID As Long
        Dim ParentID As Long
        Dim Name As String
        Dim MeasMode As Long
        Dim Exempt As Boolean
        Dim CreateDateTime As Date
    End Structure

    Private Const SelectSQL As String = "SELECT * FROM Folder"
    Private Const DeleteSQL As String = "DELETE FROM Folder"
    ''' <summary>
    ''' Exempt and CreateDateTime are not listed, so an inserted row gets whatever the table itself
    ''' supplies for them.
    ''' </summary>
    Private Const InsertSQL As String = "INSERT INTO Folder (ParentID, Name, MeasMode) VALUES ("
    Private Const UpdateSQL As String = "UPDATE Folder SET "
    Private Const TBL_NAME As String = "Folder"

    Private sqlConn As New OleDbConnection
    Private sqlDr As OleDbDataReader

#Region "Property Procedures"
    Public ReadOnly Property ID() As Long
        Get
            ' Valid only after CreateRecordSet and a Read that returned True. A null ID becomes
            ' "", which CLng rejects.
            ID = CLng("" & sqlDr.Item("ID"))
        End Get
    End Property
    Public ReadOnly Property ParentID() As Long
        Get
            ParentID = CLng("" & sqlDr.Item("ParentID"))
        End Get
    End Property
    Public ReadOnly Property Name() As String
        Get
            Name = CStr("" & sqlDr.Item("Name"))
        End Get
    End Property
    Public ReadOnly Property MeasMode() As Long
        Get
            MeasMode = CLng("" & sqlDr.Item("MeasMode"))
        End Get
    End Property
    Public ReadOnly Property Exempt() As Boolean
        Get
            ' CBool accepts the "True" or "False" text made from a Boolean column, but a null
            ' becomes "" and throws.
            Exempt = CBool("" & sqlDr.Item("Exempt"))
        End Get
    End Property
    Public ReadOnly Property CreateDateTime() As Date
        Get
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
            ' IsClosed is checked first so this still answers after CloseReader; before
            ' CreateRecordSet the reader is Nothing.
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
    Public Function CreateRecordSet(Optional ByVal sCondition As String = "", Optional ByRef sErr As String = "") As Boolean
        Dim sqlCmd As OleDbCommand

        ' sCondition is appended after a space and passed into the SQL as it stands. For example,
        ' "WHERE ParentID = 3" gives "SELECT * FROM Folder WHERE ParentID = 3", and an empty
        ' condition leaves only a trailing space.
        Try
            '***** Instantiate sqlCmd object and pass it a SQL SELECT statement
            sqlCmd = New OleDbCommand(SelectSQL & " " & sCondition, sqlConn)

            '***** Instantiate sqlDr object by executing ExecuteReader method of the sqlCmd object 
            sqlDr = sqlCmd.ExecuteReader()

        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:Folder:CreateRecordSet:" & ex.Message)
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
            WriteLogFile("Err:Folder:CloseReader:" & ex.Message)
            Return False
        End Try

        Return True     'success
    End Function
    '****************************************************
    ' Advance recordset cursor
    '****************************************************
    Public Function Read(Optional ByRef sErr As String = "") As Boolean

        Try
            ' Returns False at the end of the rows and on an error alike; only sErr distinguishes
            ' them.
            Read = sqlDr.Read()
        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:Folder:Read:" & ex.Message)
            Read = False
        End Try

    End Function
    '****************************************************
    ' Insert a record
    '****************************************************
    Public Function InsertRecord(ByVal lnParentID As Long, ByVal sName As String, ByVal lnMeasMode As Long, _
                                 Optional ByRef sErr As String = "") As Boolean
        Dim sqlCmd As OleDbCommand

        System.Console.WriteLine("InsertRecord()")

        Try
            ' ParentID and MeasMode are written into the text as numbers, while Name is bound to
            ' the single placeholder. Parent 4 and mode 1 give "INSERT INTO Folder (ParentID,
            ' Name, MeasMode) VALUES (4,?,1)".
            Dim sSql As String = InsertSQL & lnParentID.ToString & ",?," & lnMeasMode.ToString & ")"

            sqlCmd = New OleDbCommand(sSql, sqlConn)
            ' A Nothing name is stored as an empty string.
            sqlCmd.Parameters.AddWithValue("@Name", If(sName, ""))
            sqlCmd.ExecuteNonQuery()

        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:Folder:InsertRecord:" & ex.Message)
            Return False
        Finally
            '***** Release memory for the command object
            If Not IsNothing(sqlCmd) Then sqlCmd.Dispose()
        End Try

        Return True     'success
    End Function
    '****************************************************
    ' Delete a record
    '****************************************************
    Public Function DeleteRecord(Optional ByVal sID As String = "", Optional ByRef sErr As String = "") As Boolean
        Dim sqlCmd As OleDbCommand
        Dim sSql As String

        Try
            sSql = DeleteSQL

            ' In VB, an empty string compares equal to Nothing, so both the default and "" skip
            ' the WHERE clause and delete every Folder row.
            If sID <> Nothing Then
                sSql = sSql + " WHERE ID = ?"
            End If

            sqlCmd = New OleDbCommand(sSql, sqlConn)
            If sID <> Nothing Then
                ' "12" deletes the row with ID 12. Text that CDbl cannot convert throws, and the
                ' catch turns that into False.
                sqlCmd.Parameters.AddWithValue("@ID", CDbl(sID.Trim))
            End If
            sqlCmd.ExecuteNonQuery()

        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:Folder:DeleteRecord:" & ex.Message)
            Return False
        Finally
            '***** Release memory for the command object
            If Not IsNothing(sqlCmd) Then sqlCmd.Dispose()
        End Try

        Return True
    End Function
    '****************************************************
    ' Update a record
    '****************************************************
    Public Function UpdateRecord(ByVal sID As String, ByVal sParentID As String, Optional ByVal sName As String = "", _
                                 Optional ByVal sMeasMode As String = "", _
                                 Optional ByRef sErr As String = "") As Boolean
        Dim sqlCmd As OleDbCommand
        Dim sSql As String

        '***** Assume that the parameters are not changed, hence cannot be empty
        If Not IsNumeric(sID) Then Return False
        ' These checks return False before any SQL is built, without touching sErr or the log.
        ' ParentID must always be given, while an empty sName or sMeasMode means that column is
        ' left unchanged.
        If Not IsNumeric(sParentID) Then Return False
        If sMeasMode <> Nothing AndAlso Not IsNumeric(sMeasMode) Then Return False

        ' ParentID is always rewritten, so callers that only rename still have to pass the current
        ' parent.
        sSql = UpdateSQL + "ParentID = " + sParentID.Trim + ","

        If sName <> Nothing Then
            sSql = sSql + "Name = ?,"
        End If
        If sMeasMode <> Nothing Then
            ' sMeasMode has already passed IsNumeric, so it goes into the text as a literal and
            ' not as a parameter.
            sSql = sSql + "MeasMode = " + sMeasMode + ","
        End If
        ' With sID "5", sParentID "2", sName "A" and sMeasMode "", the text becomes "UPDATE Folder
        ' SET ParentID = 2,Name = ? " and then gains "WHERE ID = 5".
        If Mid(sSql, sSql.Length, 1) = "," Then
            Mid(sSql, sSql.Length, 1) = " "
        End If

        sSql = sSql + "WHERE ID = " + sID.Trim

        Try
            sqlCmd = New OleDbCommand(sSql, sqlConn)
            If sName <> Nothing Then
                ' Added only when "Name = ?" is in the text, which keeps the single placeholder
                ' and the parameter count in step.
                sqlCmd.Parameters.AddWithValue("@Name", sName.Trim)
            End If
            sqlCmd.ExecuteNonQuery()
        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:Folder:UpdateRecord:" & ex.Message)
            Return False
        Finally
            '***** Release memory for the command object
            If Not IsNothing(sqlCmd) Then sqlCmd.Dispose()
        End Try

        Return True
    End Function
    '****************************************************
    ' Update a record using DataSet
    '****************************************************
    Public Function UpdateRecord2(ByVal sID As String, ByVal sParentID As String, Optional ByVal sName As String = "", _
                                 Optional ByVal sMeasMode As String = "", _
                                 Optional ByRef sErr As String = "") As Boolean

        Dim dset As New DataSet
        Dim sqlDa As OleDbDataAdapter
        Dim sqlCb As OleDbCommandBuilder
        Dim rowTbl As DataRow

        System.Console.WriteLine("UpdateRecord2()")

        '***** Assume that the parameters are not changed, hence cannot be empty
        If Not IsNumeric(sID) Then Return False
        If Not IsNumeric(sParentID) Then Return False
        If sMeasMode <> Nothing AndAlso Not IsNumeric(sMeasMode) Then Return False

        Try
            ' Here ParentID filters rows instead of setting a value: a row is loaded only when
            ' both ID and ParentID match. When nothing matches, Update writes nothing and the call
            ' still returns True.
            sqlDa = New OleDbDataAdapter("SELECT * FROM Folder WHERE ID = ? AND ParentID = " & sParentID.Trim, sqlConn)
            sqlDa.SelectCommand.Parameters.AddWithValue("@ID", sID.Trim)
            sqlDa.Fill(dset, TBL_NAME)

            'Create Command Builder to generate Update Command
            sqlCb = New OleDbCommandBuilder(sqlDa)

            ' Columns whose argument is empty keep their loaded values, which the generated UPDATE
            ' writes back unchanged. Val turns the MeasMode text into a number, so " 3 " becomes
            ' 3.
            For Each rowTbl In dset.Tables(TBL_NAME).Rows

                '*** Change data
                rowTbl.BeginEdit()

                '*** Change data
                If sName <> Nothing Then rowTbl.Item("Name") = sName.Trim

                '*** Change data
                If sMeasMode <> Nothing Then rowTbl.Item("MeasMode") = Val(sMeasMode.Trim)

                '*** Change data
                rowTbl.EndEdit()
            Next

            '***** Finally, update the database to match the changes we made.
            sqlDa.Update(dset, TBL_NAME)

        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:Folder:UpdateRecord2:" & ex.Message)
            Return False
        Finally
            '***** Release memory for the dataset object
            dset.Dispose()
        End Try

        Return True

    End Function
    '****************************************************
    ' Get group of records (CreateRecordSet will NOT work if there are two users writing to Folder)
    '****************************************************
    Public Function GetData(ByVal sCondition As String, ByRef tData() As tFolder, Optional ByRef sErr As String = "") As Boolean
        Dim dset As New System.Data.DataSet
        Dim sqlDa As OleDbDataAdapter
        Dim sqlCb As OleDbCommandBuilder
        Dim rowTbl As DataRow
        Dim lnCurrentIdx As Integer

        Try
            ' The condition is appended as given, just as in CreateRecordSet.
            sqlDa = New OleDbDataAdapter("SELECT * FROM Folder " & sCondition, sqlConn)
            sqlDa.Fill(dset, TBL_NAME)

            'This command builder is never used: GetData only reads
            sqlCb = New OleDbCommandBuilder(sqlDa)

            ' Erase sets the array to Nothing first. With no matching rows the caller therefore
            ' gets Nothing, not an earlier result; otherwise the count is UBound + 1.
            Erase tData

            For Each rowTbl In dset.Tables(TBL_NAME).Rows

                '*** Increase size of tData() array
                ReDim Preserve tData(lnCurrentIdx)

                '*** Change data
                With tData(lnCurrentIdx)
                    ' A null in any column here turns into "", which the conversion rejects. The
                    ' catch then returns False and leaves the array partly filled.
                    .ID = CLng("" & rowTbl.Item("ID"))
                    .ParentID = CLng("" & rowTbl.Item("ParentID"))
                    .Name = CStr("" & rowTbl.Item("Name"))
                    .MeasMode = CLng("" & rowTbl.Item("MeasMode"))
                    .Exempt = CBool("" & rowTbl.Item("Exempt"))
                    .CreateDateTime = CDate("" & rowTbl.Item("CreateDateTime"))
                End With

                lnCurrentIdx += 1

            Next

        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:Folder:GetData:" & ex.Message)
            Return False
        Finally
            '***** Release memory for the dataset object
            dset.Dispose()
        End Try

        ' No count is returned; callers take it from the array bounds.
        Return True

    End Function

#End Region

End Class
