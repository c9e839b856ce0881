' Stand-in for the Microsoft Jet 4.0 OLE DB provider behind System.Data.OleDb: OleDbDataAdapter
' and OleDbCommandBuilder. Fill loads a SQLite result into a DataSet; Update writes the added,
' changed and deleted rows back with INSERT/UPDATE/DELETE statements the command builder makes
' for the one table of the SELECT, finding rows by the table's primary key.
Namespace Global.System.Data.OleDb

    Friend Class OleDbDataAdapter

        Public ReadOnly Property SelectCommand As OleDbCommand
        Friend Builder As OleDbCommandBuilder

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        ' As with OleDb, a closed connection is opened for the call and closed again (the SQLite
        ' adapter does this once the connection has been opened before).
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Using cmd As Mono.Data.Sqlite.SqliteCommand = SelectCommand.CreateSqliteCommand(), _
                  da As New Mono.Data.Sqlite.SqliteDataAdapter(cmd)
                Return da.Fill(dataSet, srcTable)
            End Using
        End Function

        Public Function Update(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Dim rows(dataSet.Tables(srcTable).Rows.Count - 1) As DataRow
            Dim nCnt As Integer
            dataSet.Tables(srcTable).Rows.CopyTo(rows, 0)
            For Each row As DataRow In rows
                If row.RowState = DataRowState.Unchanged Then Continue For
                If Builder Is Nothing Then
                    Throw New InvalidOperationException("Update requires a valid command when passed DataRow collection with " & row.RowState.ToString().ToLower() & " rows.")
                End If
                If Builder.GetCommand(row).ExecuteNonQuery() = 0 Then
                    Throw New DBConcurrencyException("Concurrency violation: the command affected 0 of the expected 1 records.")
                End If
                row.AcceptChanges()
                nCnt += 1
            Next
            Return nCnt
        End Function

    End Class

    Friend Class OleDbCommandBuilder

        Private _Adapter As OleDbDataAdapter

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            _Adapter = adapter
            adapter.Builder = Me
        End Sub

        ' An added row inserts the columns that hold a value, so the autonumber and any column
        ' left empty take the table's defaults.
        Friend Function GetCommand(ByVal row As DataRow) As OleDbCommand
            Dim sTable As String = Text.RegularExpressions.Regex.Match(_Adapter.SelectCommand.CommandText, _
                "\bFROM\s+\[?(\w+)", Text.RegularExpressions.RegexOptions.IgnoreCase).Groups(1).Value
            Dim cmd As New OleDbCommand("", _Adapter.SelectCommand.Connection)
            Dim lstCols As New List(Of String)
            Dim lstKeys As List(Of String)

            If row.RowState = DataRowState.Added Then
                For Each col As DataColumn In row.Table.Columns
                    If Not IsDBNull(row(col)) Then
                        lstCols.Add(col.ColumnName)
                        cmd.Parameters.Add(col.ColumnName, row(col))
                    End If
                Next
                cmd.CommandText = "INSERT INTO " & sTable & " (" & String.Join(", ", lstCols) & ") VALUES (" & _
                                  String.Join(", ", Linq.Enumerable.Repeat("?", lstCols.Count)) & ")"
                Return cmd
            End If

            lstKeys = KeyColumns(sTable)
            If row.RowState = DataRowState.Modified Then
                For Each col As DataColumn In row.Table.Columns
                    If Not lstKeys.Contains(col.ColumnName.ToLowerInvariant()) Then
                        lstCols.Add(col.ColumnName & " = ?")
                        cmd.Parameters.Add(col.ColumnName, row(col))
                    End If
                Next
                cmd.CommandText = "UPDATE " & sTable & " SET " & String.Join(", ", lstCols)
            Else
                cmd.CommandText = "DELETE FROM " & sTable
            End If
            lstCols.Clear()
            For Each sKey As String In lstKeys
                lstCols.Add(sKey & " = ?")
                cmd.Parameters.Add(sKey, row(sKey, DataRowVersion.Original))
            Next
            cmd.CommandText &= " WHERE " & String.Join(" AND ", lstCols)
            Return cmd
        End Function

        Private Function KeyColumns(ByVal sTable As String) As List(Of String)
            Dim lstKeys As New List(Of String)
            Using cmd As New Mono.Data.Sqlite.SqliteCommand("PRAGMA table_info(" & sTable & ")", _Adapter.SelectCommand.Connection.Sqlite), _
                  dr As Mono.Data.Sqlite.SqliteDataReader = cmd.ExecuteReader()
                While dr.Read()
                    If CLng(dr("pk")) > 0 Then lstKeys.Add(CStr(dr("name")).ToLowerInvariant())
                End While
            End Using
            If lstKeys.Count = 0 Then
                Throw New InvalidOperationException("Dynamic SQL generation is not supported against a SelectCommand that does not return any key column information.")
            End If
            Return lstKeys
        End Function

    End Class

End Namespace
