' Stand-in for the Microsoft Jet 4.0 OLE DB provider behind System.Data.OleDb: OleDbConnection.
' The .mdb file named by Data Source is a SQLite database, opened through Mono.Data.Sqlite.
' Compiled into ControlDB (a source type wins over System.Data's type of the same name), Friend
' so that it stays inside ControlDB.
Namespace Global.System.Data.OleDb

    Friend Class OleDbConnection

        Private _sConnectionString As String = ""
        Friend Sqlite As Mono.Data.Sqlite.SqliteConnection

        Public Property ConnectionString() As String
            Get
                Return _sConnectionString
            End Get
            Set(ByVal Value As String)
                _sConnectionString = Value
            End Set
        End Property

        Public ReadOnly Property State() As ConnectionState
            Get
                If Sqlite Is Nothing Then Return ConnectionState.Closed
                Return Sqlite.State
            End Get
        End Property

        ' Only Data Source is read. Provider and the Jet password belong to Jet; the SQLite file
        ' has no password. As with Jet, a missing file is an error, not a new database.
        Public Sub Open()
            Dim csJet As New System.Data.Common.DbConnectionStringBuilder()
            csJet.ConnectionString = _sConnectionString
            Dim csSqlite As New System.Data.Common.DbConnectionStringBuilder()
            csSqlite("Data Source") = CStr(csJet("Data Source")).Replace("\"c, IO.Path.DirectorySeparatorChar)
            csSqlite("FailIfMissing") = "True"
            Sqlite = New Mono.Data.Sqlite.SqliteConnection(csSqlite.ConnectionString)
            Sqlite.Open()
            ' The database's folder trigger deletes sub-folders through itself (DrPro3Access2003.sql).
            Using cmd As New Mono.Data.Sqlite.SqliteCommand("PRAGMA recursive_triggers = ON", Sqlite)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Close()
        End Sub

    End Class

End Namespace
