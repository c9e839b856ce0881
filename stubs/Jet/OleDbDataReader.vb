' Stand-in for the Microsoft Jet 4.0 OLE DB provider behind System.Data.OleDb: OleDbDataReader,
' a forward-only reader over a SQLite result. Column names are looked up without regard to case,
' as Jet does; Yes/No columns read as Boolean, Date/Time columns as Date.
Namespace Global.System.Data.OleDb

    Friend Class OleDbDataReader

        Private _cmd As Mono.Data.Sqlite.SqliteCommand
        Private _dr As Mono.Data.Sqlite.SqliteDataReader

        Friend Sub New(ByVal cmd As Mono.Data.Sqlite.SqliteCommand)
            _cmd = cmd
            Try
                _dr = cmd.ExecuteReader()
            Catch
                cmd.Dispose()
                Throw
            End Try
        End Sub

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return _dr(name)
            End Get
        End Property

        Public ReadOnly Property FieldCount() As Integer
            Get
                Return _dr.FieldCount
            End Get
        End Property

        Public ReadOnly Property HasRows() As Boolean
            Get
                Return _dr.HasRows
            End Get
        End Property

        Public ReadOnly Property IsClosed() As Boolean
            Get
                Return _dr.IsClosed
            End Get
        End Property

        Public Function Read() As Boolean
            Return _dr.Read()
        End Function

        Public Sub Close()
            _dr.Close()
            _cmd.Dispose()
        End Sub

    End Class

End Namespace
