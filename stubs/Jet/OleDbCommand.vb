' Stand-in for the Microsoft Jet 4.0 OLE DB provider behind System.Data.OleDb: OleDbCommand,
' OleDbParameter, OleDbParameterCollection, OleDbType. Each statement goes to SQLite with Jet's own
' syntax translated: #MM/dd/yyyy HH:mm:ss# date literals, True/False stored as Jet's -1/0, and
' ? placeholders bound by position (parameter names are labels only, as in OLE DB).
Namespace Global.System.Data.OleDb

    Friend Enum OleDbType
        [Integer] = 3
        [Date] = 7
        [Boolean] = 11
        VarWChar = 202
    End Enum

    Friend Class OleDbCommand
        Implements IDisposable

        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using cmd As Mono.Data.Sqlite.SqliteCommand = CreateSqliteCommand()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(CreateSqliteCommand())
        End Function

        ' A reader keeps its own SQLite command, so it outlives this object as with OleDb.
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Friend Function CreateSqliteCommand() As Mono.Data.Sqlite.SqliteCommand
            If Connection Is Nothing OrElse Connection.Sqlite Is Nothing Then
                Throw New InvalidOperationException("The connection has not been opened.")
            End If
            Dim cmd As New Mono.Data.Sqlite.SqliteCommand(ToSqlite(CommandText), Connection.Sqlite)
            For Each prm As OleDbParameter In Parameters.List
                cmd.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter() With {.Value = prm.SqliteValue()})
            Next
            Return cmd
        End Function

        ' Quoted text ('..', with '' inside) is passed on as written; only the rest is translated.
        Friend Shared Function ToSqlite(ByVal sSql As String) As String
            Dim sParts() As String = Text.RegularExpressions.Regex.Split(sSql, "('(?:[^']|'')*')")
            For i As Integer = 0 To sParts.Length - 1 Step 2
                sParts(i) = Text.RegularExpressions.Regex.Replace(sParts(i), "#(\d{1,2})/(\d{1,2})/(\d{1,4})(?:\s+(\d{1,2}):(\d{1,2})(?::(\d{1,2}))?)?#", _
                    Function(m) "'" & New DateTime(CInt(m.Groups(3).Value), CInt(m.Groups(1).Value), CInt(m.Groups(2).Value), _
                        CInt(Val(m.Groups(4).Value)), CInt(Val(m.Groups(5).Value)), CInt(Val(m.Groups(6).Value))).ToString(DATE_FORMAT, Globalization.CultureInfo.InvariantCulture) & "'")
                sParts(i) = Text.RegularExpressions.Regex.Replace(sParts(i), "\b(True|False)\b", _
                    Function(m) If(m.Value.ToUpperInvariant() = "TRUE", "-1", "0"), Text.RegularExpressions.RegexOptions.IgnoreCase)
            Next
            Return String.Concat(sParts)
        End Function

        ' Dates are stored as text in this one form, so = and range tests compare like Jet's.
        Friend Const DATE_FORMAT As String = "yyyy-MM-dd HH:mm:ss"

    End Class

    Friend Class OleDbParameter

        Private _Type As OleDbType
        Private _bTyped As Boolean

        Public Property ParameterName As String
        Public Property Value As Object

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType)
            ParameterName = name
            _Type = dataType
            _bTyped = True
        End Sub

        ' The value as Jet would store it: the declared type first, Yes/No as -1/0, a Date as text,
        ' a Single as the decimal it shows.
        Friend Function SqliteValue() As Object
            Dim v As Object = Value
            If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
            If _bTyped Then
                Select Case _Type
                    Case OleDbType.Integer : v = CInt(v)
                    Case OleDbType.Date : v = CDate(v)
                    Case OleDbType.Boolean : v = CBool(v)
                    Case OleDbType.VarWChar : v = CStr(v)
                End Select
            End If
            If TypeOf v Is Boolean Then Return If(CBool(v), -1, 0)
            If TypeOf v Is Date Then Return CDate(v).ToString(OleDbCommand.DATE_FORMAT, Globalization.CultureInfo.InvariantCulture)
            If TypeOf v Is Single Then Return CDbl(CDec(v))
            Return v
        End Function

    End Class

    Friend Class OleDbParameterCollection

        Friend ReadOnly List As New List(Of OleDbParameter)

        Public Function Add(ByVal value As OleDbParameter) As OleDbParameter
            List.Add(value)
            Return value
        End Function

        Public Function Add(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

    End Class

End Namespace
