''' <summary>
''' Wraps CRUD access to the Patient table through OleDb in two styles. The first is forward-only
''' streaming: CreateRecordSet opens a data reader on the shared connection, Read advances it, the
''' read-only properties return columns of the current row, and CloseReader ends it. The second is
''' whole-record work through the tPatient structure: InsertRecord and UpdateRecord build SQL text,
''' UpdateRecord2 edits rows through a DataSet and command builder, and GetData copies query results
''' into an array. The connection must be supplied through sqlCn before any call. Every method
''' reports failure by returning False and placing the exception message in sErr.
''' </summary>
Public Class clsPatient
    Private Const SelectSQL As String = "SELECT * FROM Patient"
    Private Const DeleteSQL As String = "DELETE FROM Patient"
    Private Const InsertSQL As String = "INSERT INTO Patient (KarteNO, FolderID, LastName, FirstName, Address, Phone, Email, Sex, Birthday, Height, Weight, Ssn, Medicare, Insurance, Doctor, Medications, Pastillnesses1, Pastillnesses2, Pastillnesses3, Pastillnesses4, Pastillnesses5, Pastillnesses6, MeasMode, Comments1, Comments2, BpLo, BpHi, PulLo, PulHi, DpLo, DpHi, TmHi, TmHiHome, Exclude) VALUES ("
    Private Const UpdateSQL As String = "UPDATE Patient SET "
    Private Const TBL_NAME As String = "Patient"

    ''' <summary>
    ''' The connection all commands run on. The New instance is only a placeholder until sqlCn
    ''' assigns the real connection; ExecuteReader and ExecuteNonQuery need that connection already
    ''' open.
    ''' </summary>
    Private sqlConn As New OleDb.OleDbConnection
    ''' <summary>
    ''' The reader left open by CreateRecordSet and shared by Read, HasRows, FieldCount, CloseReader
    ''' and every column property. It stays Nothing until CreateRecordSet succeeds.
    ''' </summary>
    Private sqlDr As OleDb.OleDbDataReader

    ''' <summary>
    ''' An in-memory copy of one Patient row. InsertRecord writes every member except ID, Reserve,
    ''' CreateDateTime and UpdateDateTime. UpdateRecord uses ID only to pick the row. GetData fills
    ''' every member, converting each column value to the member's type.
    ''' </summary>
    Public Structure tPatient
        Dim ID As Long
        Dim KarteNO As String
        Dim FolderID As Long
        Dim LastName As String
        Dim FirstName As String
        Dim Address As String
        Dim Phone As String
        Dim Email As String
        Dim Sex As Integer
        Dim Birthday As Date
        Dim Height As String
        Dim Weight As String
        Dim Ssn As String
        Dim Medicare As String
        Dim Insurance As String
        Dim Doctor As String
        Dim Medications As String
        Dim Pastillnesses1 As Integer
        Dim Pastillnesses2 As Integer
        Dim Pastillnesses3 As Integer
        Dim Pastillnesses4 As Integer
        Dim Pastillnesses5 As Integer
        Dim Pastillnesses6 As Integer
        Dim MeasMode As Long
        Dim Comments1 As String
        Dim Comments2 As String
        Dim BpLo As Integer
        Dim BpHi As Integer
        Dim PulLo As Integer
        Dim PulHi As Integer
        Dim DpLo As Integer
        Dim DpHi As Integer
        Dim TmHi As Integer
        Dim TmHiHome As Integer
        Dim Exclude As Boolean
        Dim Reserve As String
        Dim CreateDateTime As DateTime
        Dim UpdateDateTime As DateTime
    End Structure

    ''' <summary>
    ''' All column properties read the current row of sqlDr, so they are only valid after
    ''' CreateRecordSet and a Read that returned True. Each getter concatenates the column value
    ''' with an empty string before converting it. A null column therefore becomes empty text, and
    ''' CLng or CInt of empty text raises an exception.
    ''' </summary>
    Public ReadOnly Property ID() As Long
        Get
            Return CLng(vbNullString & sqlDr.Item("ID"))
        End Get
    End Property

    ''' <summary>
    ''' Text columns go through the same concatenation, so a null KarteNO comes back as an empty
    ''' string instead of raising an exception.
    ''' </summary>
    Public ReadOnly Property KarteNO() As String
        Get
            Return CStr(vbNullString & sqlDr.Item("KarteNO"))
        End Get
    End Property

    Public ReadOnly Property FolderID() As Long
        Get
            Return CLng(vbNullString & sqlDr.Item("FolderID"))
        End Get
    End Property

    Public ReadOnly Property LastName() As String
        Get
            Return CStr(vbNullString & sqlDr.Item("LastName"))
        End Get
    End Property

    Public ReadOnly Property FirstName() As String
        Get
            Return CStr(vbNullString & sqlDr.Item("FirstName"))
        End Get
    End Property

    Public ReadOnly Property Address() As String
        Get
            Return CStr(vbNullString & sqlDr.Item("Address"))
        End Get
    End Property

    Public ReadOnly Property Phone() As String
        Get
            Return CStr(vbNullString & sqlDr.Item("Phone"))
        End Get
    End Property

    Public ReadOnly Property Email() As String
        Get
            Return CStr(vbNullString & sqlDr.Item("Email"))
        End Get
    End Property

    ''' <summary>
    ''' The Sex column is returned here as a Boolean through CBool of its text form, while tPatient
    ''' holds Sex as an Integer.
    ''' </summary>
    Public ReadOnly Property Sex() As Boolean
        Get
            Return CBool(vbNullString & sqlDr.Item("Sex"))
        End Get
    End Property

    ''' <summary>
    ''' CDate parses the column's text form, so a null Birthday raises an exception instead of
    ''' returning a default date.
    ''' </summary>
    Public ReadOnly Property Birthday() As DateTime
        Get
            Return CDate(vbNullString & sqlDr.Item("Birthday"))
        End Get
    End Property

    Public ReadOnly Property Height() As String
        Get
            Return CStr(vbNullString & sqlDr.Item("Height"))
        End Get
    End Property

    Public ReadOnly Property Weight() As String
        Get
            Return CStr(vbNullString & sqlDr.Item("Weight"))
        End Get
    End Property

    Public ReadOnly Property Ssn() As String
        Get
            Return CStr(vbNullString & sqlDr.Item("Ssn"))
        End Get
    End Property

    Public ReadOnly Property Medicare() As String
        Get
            Return CStr(vbNullString & sqlDr.Item("Medicare"))
        End Get
    End Property

    Public ReadOnly Property Insurance() As String
        Get
            Return CStr(vbNullString & sqlDr.Item("Insurance"))
        End Get
    End Property

    Public ReadOnly Property Doctor() As String
        Get
            Return CStr(vbNullString & sqlDr.Item("Doctor"))
        End Get
    End Property

    Public ReadOnly Property Medications() As String
        Get
            Return CStr(vbNullString & sqlDr.Item("Medications"))
        End Get
    End Property

    Public ReadOnly Property Pastillnesses1() As Integer
        Get
            Return CInt(vbNullString & sqlDr.Item("Pastillnesses1"))
        End Get
    End Property

    Public ReadOnly Property Pastillnesses2() As Integer
        Get
            Return CInt(vbNullString & sqlDr.Item("Pastillnesses2"))
        End Get
    End Property

    Public ReadOnly Property Pastillnesses3() As Integer
        Get
            Return CInt(vbNullString & sqlDr.Item("Pastillnesses3"))
        End Get
    End Property

    Public ReadOnly Property Pastillnesses4() As Integer
        Get
            Return CInt(vbNullString & sqlDr.Item("Pastillnesses4"))
        End Get
    End Property

    Public ReadOnly Property Pastillnesses5() As Integer
        Get
            Return CInt(vbNullString & sqlDr.Item("Pastillnesses5"))
        End Get
    End Property

    Public ReadOnly Property Pastillnesses6() As Integer
        Get
            Return CInt(vbNullString & sqlDr.Item("Pastillnesses6"))
        End Get
    End Property

    Public ReadOnly Property MeasMode() As Long
        Get
            Return CLng(vbNullString & sqlDr.Item("MeasMode"))
        End Get
    End Property

    ''' <summary>
    ''' The property is named Comment1 but reads the column Comments1, the name tPatient and the SQL
    ''' use.
    ''' </summary>
    Public ReadOnly Property Comment1() As String
        Get
            Return CStr(vbNullString & sqlDr.Item("Comments1"))
        End Get
    End Property

    Public ReadOnly Property Comment2() As String
        Get
            Return CStr(vbNullString & sqlDr.Item("Comments2"))
        End Get
    End Property

    Public ReadOnly Property BpLo() As Integer
        Get
            Return CInt(vbNullString & sqlDr.Item("BpLo"))
        End Get
    End Property

    Public ReadOnly Property BpHi() As Integer
        Get
            Return CInt(vbNullString & sqlDr.Item("BpHi"))
        End Get
    End Property

    Public ReadOnly Property PulLo() As Integer
        Get
            Return CInt(vbNullString & sqlDr.Item("PulLo"))
        End Get
    End Property

    Public ReadOnly Property PulHi() As Integer
        Get
            Return CInt(vbNullString & sqlDr.Item("PulHi"))
        End Get
    End Property

    Public ReadOnly Property DpLo() As Integer
        Get
            Return CInt(vbNullString & sqlDr.Item("DpLo"))
        End Get
    End Property

    Public ReadOnly Property DpHi() As Integer
        Get
            Return CInt(vbNullString & sqlDr.Item("DpHi"))
        End Get
    End Property

    Public ReadOnly Property TmHi() As Integer
        Get
            Return CInt(vbNullString & sqlDr.Item("TmHi"))
        End Get
    End Property

    Public ReadOnly Property TmHiHome() As Integer
        Get
            Return CInt(vbNullString & sqlDr.Item("TmHiHome"))
        End Get
    End Property

    ''' <summary>
    ''' Exclude is converted the same way as Sex, from the column's text through CBool.
    ''' </summary>
    Public ReadOnly Property Exclude() As Boolean
        Get
            Return CBool(vbNullString & sqlDr.Item("Exclude"))
        End Get
    End Property

    Public ReadOnly Property Reserve() As String
        Get
            Return CStr(vbNullString & sqlDr.Item("Reserve"))
        End Get
    End Property

    Public ReadOnly Property CreateDateTime() As DateTime
        Get
            Return CDate(vbNullString & sqlDr.Item("CreateDateTime"))
        End Get
    End Property

    Public ReadOnly Property UpdateDateTime() As DateTime
        Get
            Return CDate(vbNullString & sqlDr.Item("UpdateDateTime"))
        End Get
    End Property

    ''' <summary>
    ''' Friend and write-only, so code outside the assembly cannot swap the connection. Assigning a
    ''' connection here replaces the placeholder created with the field.
    ''' </summary>
    Friend WriteOnly Property sqlCn() As OleDb.OleDbConnection
        Set(ByVal cn As OleDb.OleDbConnection)
            sqlConn = cn
        End Set
    End Property

    ''' <summary>
    ''' Reads straight from sqlDr, so it raises an exception if CreateRecordSet has not yet
    ''' succeeded.
    ''' </summary>
    Public ReadOnly Property FieldCount() As Integer
        Get
            Return sqlDr.FieldCount
        End Get
    End Property

    ''' <summary>
    ''' Checking IsClosed first means a reader already closed by CloseReader reports no rows instead
    ''' of raising an exception. If sqlDr is still Nothing, the call still raises an exception.
    ''' </summary>
    Public ReadOnly Property HasRows() As Boolean
        Get
            If sqlDr.IsClosed Then Return False
            Return sqlDr.HasRows
        End Get
    End Property

    ''' <summary>
    ''' Opens sqlDr on every Patient column. sCondition is appended as-is after the table name, so
    ''' it must be a complete clause. For example, "WHERE FolderID = 3 ORDER BY LastName" runs
    ''' SELECT * FROM Patient WHERE FolderID = 3 ORDER BY LastName. The reader is left open for Read
    ''' and the properties, and the caller must end it with CloseReader.
    ''' </summary>
    Public Function CreateRecordSet(Optional ByVal sCondition As String = "", Optional ByRef sErr As String = "") As Boolean
        ' Declared without a value, so it is still Nothing if construction fails. The IsNothing
        ' check in Finally relies on that.
        Dim sqlCom As OleDb.OleDbCommand

        Try
            sqlCom = New OleDb.OleDbCommand("SELECT * FROM Patient " + sCondition, sqlConn)
            sqlDr = sqlCom.ExecuteReader
        Catch ex As Exception
            sErr = ex.Message
            Return False
        Finally
            If Not IsNothing(sqlCom) Then
                sqlCom.Dispose()
            End If
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Closes the reader opened by CreateRecordSet. Afterwards HasRows reports False, and the
    ''' column properties can no longer be read.
    ''' </summary>
    Public Function CloseReader(Optional ByRef sErr As String = "") As Boolean
        Try
            sqlDr.Close()
        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:Patient:CloseReader:" + ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Advances sqlDr one row. False means either the rows ran out or an error occurred; only a
    ''' non-empty sErr tells the two apart.
    ''' </summary>
    Public Function Read(Optional ByRef sErr As String = "") As Boolean
        Try
            Return sqlDr.Read
        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:Patient:Read:" + ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Inserts one row from tData. The 34 values are concatenated in exactly the column order
    ''' listed in InsertSQL, so adding or moving a column means changing both lists in step. ID,
    ''' Reserve and both timestamps are not supplied.
    ''' </summary>
    Public Function InsertRecord(ByVal tData As tPatient, Optional ByRef sErr As String = "") As Boolean
        Dim sqlCom As OleDb.OleDbCommand
        Dim sSql As String
        Try
            sSql = InsertSQL + ChgObjToSqlStr(tData.KarteNO) _
                             + ChgObjToSqlStr(tData.FolderID) _
                             + ChgObjToSqlStr(tData.LastName) _
                             + ChgObjToSqlStr(tData.FirstName) _
                             + ChgObjToSqlStr(tData.Address) _
                             + ChgObjToSqlStr(tData.Phone) _
                             + ChgObjToSqlStr(tData.Email) _
                             + ChgObjToSqlStr(tData.Sex) _
                             + ChgObjToSqlStr(tData.Birthday) _
                             + ChgObjToSqlStr(tData.Height) _
                             + ChgObjToSqlStr(tData.Weight) _
                             + ChgObjToSqlStr(tData.Ssn) _
                             + ChgObjToSqlStr(tData.Medicare) _
                             + ChgObjToSqlStr(tData.Insurance) _
                             + ChgObjToSqlStr(tData.Doctor) _
                             + ChgObjToSqlStr(tData.Medications) _
                             + ChgObjToSqlStr(tData.Pastillnesses1) _
                             + ChgObjToSqlStr(tData.Pastillnesses2) _
                             + ChgObjToSqlStr(tData.Pastillnesses3) _
                             + ChgObjToSqlStr(tData.Pastillnesses4) _
                             + ChgObjToSqlStr(tData.Pastillnesses5) _
                             + ChgObjToSqlStr(tData.Pastillnesses6) _
                             + ChgObjToSqlStr(tData.MeasMode) _
                             + ChgObjToSqlStr(tData.Comments1) _
                             + ChgObjToSqlStr(tData.Comments2) _
                             + ChgObjToSqlStr(tData.BpLo) _
                             + ChgObjToSqlStr(tData.BpHi) _
                             + ChgObjToSqlStr(tData.PulLo) _
                             + ChgObjToSqlStr(tData.PulHi) _
                             + ChgObjToSqlStr(tData.DpLo) _
                             + ChgObjToSqlStr(tData.DpHi) _
                             + ChgObjToSqlStr(tData.TmHi) _
                             + ChgObjToSqlStr(tData.TmHiHome) _
                             + ChgObjToSqlStr(tData.Exclude)
            ' If the built text ends in a comma, that comma is overwritten with a space so the
            ' VALUES list closes cleanly. For example, "VALUES (a,b," becomes "VALUES (a,b );"
            ' after the next line.
            If Mid(sSql, sSql.Length, 1) = "," Then Mid(sSql, sSql.Length, 1) = " "
            sSql = sSql + ");"

            sqlCom = New OleDb.OleDbCommand(sSql, sqlConn)
            sqlCom.ExecuteNonQuery()
        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:Patient:InsertRecord:" + ex.Message)
            Return False
        Finally
            If Not IsNothing(sqlCom) Then
                sqlCom.Dispose()
            End If
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Deletes rows matching every non-blank criterion, joined with AND. Blank or whitespace-only
    ''' arguments are skipped. If all four are blank, no WHERE clause is added and the statement
    ''' deletes every row in the table.
    ''' </summary>
    Public Function DeleteRecord(Optional ByVal sID As String = "", Optional ByVal sKarteNO As String = "", Optional ByVal sLastName As String = "", Optional ByVal sFirstName As String = "", Optional ByRef sErr As String = "") As Boolean
        Dim sqlCom As OleDb.OleDbCommand
        Dim sCondition As String
        Dim lstParams As New ArrayList

        Try
            ' Comparing with vbNullString treats Nothing and "" alike; the Trim test then also
            ' skips input made only of spaces.
            If sID <> vbNullString AndAlso sID.Trim <> vbNullString Then
                sCondition = sCondition & "ID = ?"
                lstParams.Add(sID.Trim)
            End If
            If sKarteNO <> vbNullString AndAlso sKarteNO.Trim <> vbNullString Then
                ' IIf puts " AND " before every criterion except the first. For example, sKarteNO
                ' "A01" and sLastName " B " give "KarteNO = ? AND LastName = ?" with the
                ' parameters "A01" and "B".
                sCondition = sCondition & IIf(sCondition = "", "", " AND ") & "KarteNO = ?"
                lstParams.Add(sKarteNO.Trim)
            End If
            If sLastName <> vbNullString AndAlso sLastName.Trim <> vbNullString Then
                sCondition = sCondition & IIf(sCondition = "", "", " AND ") & "LastName = ?"
                lstParams.Add(sLastName.Trim)
            End If
            If sFirstName <> vbNullString AndAlso sFirstName.Trim <> vbNullString Then
                sCondition = sCondition & IIf(sCondition = "", "", " AND ") & "FirstName = ?"
                lstParams.Add(sFirstName.Trim)
            End If
            Dim sSql As String = DeleteSQL & IIf(sCondition = "", "", " WHERE " + sCondition)
            sqlCom = New OleDb.OleDbCommand(sSql, sqlConn)
            ' OleDb parameters are positional, so they are added in the same order their ?
            ' placeholders were appended to sCondition. The "?" name is not used for matching.
            For Each oValue As Object In lstParams
                sqlCom.Parameters.Add(New OleDb.OleDbParameter("?", oValue))
            Next
            sqlCom.ExecuteNonQuery()
        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:Patient:DeleteRecord:" + ex.Message)
            Return False
        Finally
            If Not IsNothing(sqlCom) Then
                sqlCom.Dispose()
            End If
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Rewrites every column except ID, Reserve and CreateDateTime for the row whose ID equals
    ''' tData.ID, and stamps UpdateDateTime with the current time. The text is built before the Try,
    ''' so an exception during building reaches the caller instead of being placed in sErr.
    ''' </summary>
    Public Function UpdateRecord(ByVal tData As tPatient, Optional ByRef sErr As String = "") As Boolean
        Dim sqlCom As OleDb.OleDbCommand
        Dim sSql As String = "UPDATE Patient SET " +
                             "KarteNO = " + ChgObjToSqlStr(tData.KarteNO) +
                             "FolderID = " + ChgObjToSqlStr(tData.FolderID) +
                             "LastName = " + ChgObjToSqlStr(tData.LastName) +
                             "FirstName = " + ChgObjToSqlStr(tData.FirstName) +
                             "Address = " + ChgObjToSqlStr(tData.Address) +
                             "Phone = " + ChgObjToSqlStr(tData.Phone) +
                             "Email = " + ChgObjToSqlStr(tData.Email) +
                             "Sex= " + ChgObjToSqlStr(tData.Sex) +
                             "Birthday= " + ChgObjToSqlStr(tData.Birthday) +
                             "Height = " + ChgObjToSqlStr(tData.Height) +
                             "Weight = " + ChgObjToSqlStr(tData.Weight) +
                             "Ssn = " + ChgObjToSqlStr(tData.Ssn) +
                             "Medicare = " + ChgObjToSqlStr(tData.Medicare) +
                             "Insurance = " + ChgObjToSqlStr(tData.Insurance) +
                             "Doctor = " + ChgObjToSqlStr(tData.Doctor) +
                             "Medications = " + ChgObjToSqlStr(tData.Medications) +
                             "Pastillnesses1 = " + ChgObjToSqlStr(tData.Pastillnesses1) +
                             "Pastillnesses2 = " + ChgObjToSqlStr(tData.Pastillnesses2) +
                             "Pastillnesses3 = " + ChgObjToSqlStr(tData.Pastillnesses3) +
                             "Pastillnesses4 = " + ChgObjToSqlStr(tData.Pastillnesses4) +
                             "Pastillnesses5 = " + ChgObjToSqlStr(tData.Pastillnesses5) +
                             "Pastillnesses6 = " + ChgObjToSqlStr(tData.Pastillnesses6) +
                             "BpLo = " + ChgObjToSqlStr(tData.BpLo) +
                             "BpHi = " + ChgObjToSqlStr(tData.BpHi) +
                             "PulLo = " + ChgObjToSqlStr(tData.PulLo) +
                             "PulHi = " + ChgObjToSqlStr(tData.PulHi) +
                             "DpLo = " + ChgObjToSqlStr(tData.DpLo) +
                             "DpHi = " + ChgObjToSqlStr(tData.DpHi) +
                             "TmHi = " + ChgObjToSqlStr(tData.TmHi) +
                             "TmHiHome = " + ChgObjToSqlStr(tData.TmHiHome) +
                             "Exclude  = " + ChgObjToSqlStr(tData.Exclude) +
                             "MeasMode = " + ChgObjToSqlStr(tData.MeasMode) +
                             "Comments1 = " + ChgObjToSqlStr(tData.Comments1) +
                             "Comments2 = " + ChgObjToSqlStr(tData.Comments2) +
                             "UpdateDateTime = " + ChgObjToSqlStr(Now)
        ' Same trailing-comma handling as InsertRecord: a comma ending the SET list is overwritten
        ' with a space before the WHERE clause is appended.
        If Mid(sSql, sSql.Length, 1) = "," Then Mid(sSql, sSql.Length, 1) = " "
        sSql = sSql + " WHERE ID = " + tData.ID.ToString
        Try
            sqlCom = New OleDb.OleDbCommand(sSql, sqlConn)
            sqlCom.ExecuteNonQuery()
        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:Patient:UpdateRecord:" + ex.Message)
            Return False
        Finally
            If Not IsNothing(sqlCom) Then
                sqlCom.Dispose()
            End If
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Finds rows by ID, by KarteNo or by both, then overwrites every column of each matching row
    ''' from tData. The DataSet keeps track of the changes, and adapter.Update writes them back. If
    ''' no row matches, nothing is written and the function still returns True.
    ''' </summary>
    Public Function UpdateRecord2(ByVal tData As tPatient, Optional ByVal sID As String = "", Optional ByVal sKarteNo As String = "", Optional ByRef sErr As String = "") As Boolean
        Dim ds As DataSet = New DataSet
        ' A non-empty sID must be numeric because it is placed directly into the WHERE text
        ' instead of being passed as a parameter.
        If sID <> "" AndAlso Not IsNumeric(sID) Then
            sErr = "ID is not numeric"
            WriteLogFile("Err:Patient:UpdateRecord2:" & sErr)
            Return False
        End If
        Try
            Dim sCondition As String
            Dim bKarteNoParam As Boolean = True
            ' Choosing the condition: an ID alone gives "WHERE ID = 7" with no parameter, a
            ' KarteNo alone gives "WHERE KarteNo = ?", and any other combination takes the Else
            ' branch with both tests. bKarteNoParam records whether a ? needs a value.
            If sID.Trim <> "" And sKarteNo.Trim = "" Then
                sCondition = " WHERE ID = " + sID
                bKarteNoParam = False
            ElseIf sID.Trim = "" And sKarteNo.Trim <> "" Then
                sCondition = " WHERE KarteNo = ?"
            Else
                sCondition = " WHERE ID = " + sID & " AND KarteNo = ?"
            End If
            Dim adapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(SelectSQL + sCondition, sqlConn)
            If bKarteNoParam Then
                adapter.SelectCommand.Parameters.Add(New OleDb.OleDbParameter("?", sKarteNo))
            End If
            adapter.Fill(ds, TBL_NAME)
            ' The command builder attaches itself to the adapter and generates the UPDATE
            ' statement from the SELECT that filled the DataSet. It must exist before
            ' adapter.Update is called.
            Dim commandBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(adapter)
            Dim row As DataRow
            For Each row In ds.Tables(TBL_NAME).Rows
                ' Each string member is trimmed before storing, some with Trim and some with
                ' TrimEnd. A member left as Nothing makes Trim raise an exception, which the Catch
                ' turns into a False return.
                row.BeginEdit()
                row("ID") = tData.ID
                row("KarteNO") = tData.KarteNO.Trim
                row("FolderID") = tData.FolderID
                row("LastName") = tData.LastName.TrimEnd
                row("FirstName") = tData.FirstName.TrimEnd
                row("Address") = tData.Address.TrimEnd
                row("Phone") = tData.Phone.TrimEnd
                row("Email") = tData.Email.TrimEnd
                row("Sex") = tData.Sex
                row("Birthday") = tData.Birthday
                row("Height") = tData.Height
                row("Weight") = tData.Weight
                row("Ssn") = tData.Ssn.TrimEnd
                row("Medicare") = tData.Medicare.TrimEnd
                row("Insurance") = tData.Insurance.TrimEnd
                row("Doctor") = tData.Doctor.Trim
                row("Medications") = tData.Medications
                row("Pastillnesses1") = tData.Pastillnesses1
                row("Pastillnesses2") = tData.Pastillnesses2
                row("Pastillnesses3") = tData.Pastillnesses3
                row("Pastillnesses4") = tData.Pastillnesses4
                row("Pastillnesses5") = tData.Pastillnesses5
                row("Pastillnesses6") = tData.Pastillnesses6
                row("BpLo") = tData.BpLo
                row("BpHi") = tData.BpHi
                row("PulLo") = tData.PulLo
                row("PulHi") = tData.PulHi
                row("DpLo") = tData.DpLo
                row("DpHi") = tData.DpHi
                row("TmHi") = tData.TmHi
                row("TmHiHome") = tData.TmHiHome
                row("Exclude") = tData.Exclude
                row("MeasMode") = tData.MeasMode
                row("Comments1") = tData.Comments1.TrimEnd
                row("Comments2") = tData.Comments2.TrimEnd
                row("Reserve") = tData.Reserve
                row("CreateDateTime") = tData.CreateDateTime
                ' UpdateDateTime always takes the current time, while CreateDateTime is copied
                ' from tData, so the caller must carry over the stored creation time.
                row("UpdateDateTime") = Now
                row.EndEdit()
            Next row
            ' Sends the edited rows back through the generated UPDATE command. Only rows changed
            ' by the loop above are written.
            adapter.Update(ds, TBL_NAME)
        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:Patient:UpdateRecord2:" & ex.Message)
            Return False
        Finally
            ds.Dispose()
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Changes only FolderID and UpdateDateTime for the row with the given ID. Both values are
    ''' bound as parameters, so their order must match the ? order in the text: FolderID first, then
    ''' ID.
    ''' </summary>
    Public Function UpdateFolderID(ByVal sID As String, ByVal sFolderID As String, Optional ByRef sErr As String = "") As Boolean
        Dim sqlCom As OleDb.OleDbCommand
        Dim sSql As String = "UPDATE Patient SET " +
                             "FolderID = ?" +
                             ",UpdateDateTime = " + ChgObjToSqlStr(Now)
        ' The SET text ends with the converted timestamp, so any trailing comma from that
        ' conversion is overwritten with a space before " WHERE ID = ?" is appended.
        If Mid(sSql, sSql.Length, 1) = "," Then Mid(sSql, sSql.Length, 1) = " "
        sSql = sSql + " WHERE ID = ?"
        Try
            sqlCom = New OleDb.OleDbCommand(sSql, sqlConn)
            sqlCom.Parameters.Add(New OleDb.OleDbParameter("?", sFolderID))
            sqlCom.Parameters.Add(New OleDb.OleDbParameter("?", sID))
            sqlCom.ExecuteNonQuery()
        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:Patient:UpdateFolderID:" + ex.Message)
            Return False
        Finally
            If Not IsNothing(sqlCom) Then
                sqlCom.Dispose()
            End If
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Runs SELECT * FROM Patient with sCondition appended and copies each row into tData, growing
    ''' the array by one element per row. lnCnt receives the number of rows copied. With no matching
    ''' rows, tData is left as the caller passed it and lnCnt is 0.
    ''' </summary>
    Public Function GetData(ByVal sCondition As String, ByRef tData() As tPatient, ByRef lnCnt As Long, Optional ByRef sErr As String = "") As Boolean
        Dim ds As DataSet = New DataSet
        Dim i As Integer
        Try
            Dim adapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("SELECT * FROM Patient " + sCondition, sqlConn)
            adapter.Fill(ds, TBL_NAME)
            Dim commandBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(adapter)
            Dim row As DataRow
            For Each row In ds.Tables(TBL_NAME).Rows
                ' ReDim Preserve keeps the rows already copied. For example, the third row sets i
                ' = 2, so the array grows to elements 0 through 2.
                ReDim Preserve tData(i)
                With tData(i)
                    ' Each column is first turned into text by concatenation and then implicitly
                    ' converted to the member's type. A null numeric or date column therefore
                    ' raises an exception, and the Catch returns False.
                    .ID = vbNullString & row.Item("ID")
                    .KarteNO = vbNullString & row.Item("KarteNO")
                    .FolderID = vbNullString & row.Item("FolderID")
                    .LastName = vbNullString & row.Item("LastName")
                    .FirstName = vbNullString & row.Item("FirstName")
                    .Address = vbNullString & row.Item("Address")
                    .Phone = vbNullString & row.Item("Phone")
                    .Email = vbNullString & row.Item("Email")
                    .Sex = vbNullString & row.Item("Sex")
                    .Birthday = vbNullString & row.Item("Birthday")
                    .Height = vbNullString & row.Item("Height")
                    .Weight = vbNullString & row.Item("Weight")
                    .Ssn = vbNullString & row.Item("Ssn")
                    .Medicare = vbNullString & row.Item("Medicare")
                    .Insurance = vbNullString & row.Item("Insurance")
                    .Doctor = vbNullString & row.Item("Doctor")
                    .Medications = vbNullString & row.Item("Medications")
                    .Pastillnesses1 = vbNullString & row.Item("Pastillnesses1")
                    .Pastillnesses2 = vbNullString & row.Item("Pastillnesses2")
                    .Pastillnesses3 = vbNullString & row.Item("Pastillnesses3")
                    .Pastillnesses4 = vbNullString & row.Item("Pastillnesses4")
                    .Pastillnesses5 = vbNullString & row.Item("Pastillnesses5")
                    .Pastillnesses6 = vbNullString & row.Item("Pastillnesses6")
                    .BpLo = vbNullString & row.Item("BpLo")
                    .BpHi = vbNullString & row.Item("BpHi")
                    .PulLo = vbNullString & row.Item("PulLo")
                    .PulHi = vbNullString & row.Item("PulHi")
                    .DpLo = vbNullString & row.Item("DpLo")
                    .DpHi = vbNullString & row.Item("DpHi")
                    .TmHi = vbNullString & row.Item("TmHi")
                    .TmHiHome = vbNullString & row.Item("TmHiHome")
                    .Exclude = vbNullString & row.Item("Exclude")
                    .MeasMode = vbNullString & row.Item("MeasMode")
                    .Comments1 = vbNullString & row.Item("Comments1")
                    .Comments2 = vbNullString & row.Item("Comments2")
                    .Reserve = vbNullString & row.Item("Reserve")
                    .CreateDateTime = vbNullString & row.Item("CreateDateTime")
                    .UpdateDateTime = vbNullString & row.Item("UpdateDateTime")
                End With
                i = i + 1
            Next row
        Catch ex As Exception
            sErr = ex.Message
            WriteLogFile("Err:Patient:GetData:" + ex.Message)
            Return False
        Finally
            ds.Dispose()
            ' Set in Finally so lnCnt is assigned on failure as well. If the third row fails to
            ' convert, lnCnt is 2, matching the rows already stored in tData.
            lnCnt = i
        End Try
        Return True
    End Function
End Class
