' Replaces: System.Data.OleDb.OleDbDataAdapter and OleDbCommandBuilder (SQL Server through OLE
' DB; Mono throws NotImplementedException). Working replacement: Fill and FillSchema run the
' SelectCommand on SQLite through OleDbCommand (DbDataAdapter's own filling); Update writes the
' changed rows of a DataTable back to the SelectCommand's one base table, with the INSERT,
' UPDATE and DELETE statements an attached OleDbCommandBuilder stands for (key = the table's
' primary key), the values bound as parameters.
Imports System.Collections.Generic
Imports System.Data.Common
Imports System.Linq
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbDataAdapter
        Inherits DbDataAdapter

        Friend Builder As OleDbCommandBuilder

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommand As OleDbCommand)
            MyBase.SelectCommand = selectCommand
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            MyBase.SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike DbDataAdapter.Update, this writes rows only through an attached
        ''' OleDbCommandBuilder and ignores any InsertCommand, UpdateCommand or DeleteCommand that
        ''' was set. It raises no RowUpdating or RowUpdated events, and it does not honour
        ''' ContinueUpdateOnError, so the first row that fails throws.
        ''' </summary>
        Protected Overrides Function Update(ByVal dataRows() As DataRow, ByVal tableMapping As DataTableMapping) As Integer
            Dim changed = dataRows.Where(Function(r) r.RowState = DataRowState.Added OrElse r.RowState = DataRowState.Modified OrElse r.RowState = DataRowState.Deleted).ToList
            If changed.Count = 0 Then Return 0
            If Builder Is Nothing Then
                If changed.Any(Function(r) r.RowState = DataRowState.Added) Then Throw New InvalidOperationException("Update requires a valid InsertCommand when passed DataRow collection with new rows.")
                If changed.Any(Function(r) r.RowState = DataRowState.Modified) Then Throw New InvalidOperationException("Update requires a valid UpdateCommand when passed DataRow collection with modified rows.")
                Throw New InvalidOperationException("Update requires a valid DeleteCommand when passed DataRow collection with deleted rows.")
            End If
            Dim sel As OleDbCommand = SelectCommand
            If sel Is Nothing OrElse sel.Connection Is Nothing Then Throw New InvalidOperationException("The DataAdapter.SelectCommand property needs to be initialized.")
            Dim conn As OleDbConnection = sel.Connection
            Dim wasClosed As Boolean = conn.State <> ConnectionState.Open
            If wasClosed Then conn.Open()
            Try
                ' the base table and the column mapping, from the SELECT's schema
                Dim schema As DataTable
                Using r = sel.ExecuteReader(CommandBehavior.SchemaOnly Or CommandBehavior.KeyInfo)
                    schema = r.GetSchemaTable
                End Using
                Dim tables = schema.Rows.Cast(Of DataRow).Where(Function(x) Not IsDBNull(x("BaseTableName"))).Select(Function(x) CStr(x("BaseTableName"))).Distinct(StringComparer.OrdinalIgnoreCase).ToList
                If tables.Count <> 1 Then Throw New InvalidOperationException("Dynamic SQL generation is not supported against multiple base tables.")
                Dim tbl As String = tables(0)
                Dim info = conn.Columns(tbl)
                Dim map As New List(Of KeyValuePair(Of String, ColInfo)) ' DataTable column -> base column
                For Each sr As DataRow In schema.Rows
                    If IsDBNull(sr("BaseTableName")) Then Continue For
                    Dim ci = info.FirstOrDefault(Function(c) c.Name.Equals(CStr(sr("BaseColumnName")), StringComparison.OrdinalIgnoreCase))
                    If ci IsNot Nothing Then map.Add(New KeyValuePair(Of String, ColInfo)(CStr(sr("ColumnName")), ci))
                Next
                Dim keys = map.Where(Function(m) m.Value.Pk > 0).ToList
                Dim n As Integer = 0
                For Each row In changed
                    Dim dt As DataTable = row.Table
                    Dim present = map.Where(Function(m) dt.Columns.Contains(m.Key)).ToList
                    Using cmd As New SqliteCommand("", conn.Sqlite)
                        Select Case row.RowState
                            Case DataRowState.Added
                                Dim cols = present.Where(Function(m) Not m.Value.IsIdentity).ToList
                                cmd.CommandText = "INSERT INTO " & Tok.Bracket(tbl) & " (" & String.Join(",", cols.Select(Function(m) Tok.Bracket(m.Value.Name))) & ") VALUES (" & String.Join(",", cols.Select(Function(m, i) "@p" & i)) & ")"
                                For i As Integer = 0 To cols.Count - 1
                                    cmd.Parameters.AddWithValue("@p" & i, ToStored(row(cols(i).Key), cols(i).Value.DeclType))
                                Next
                            Case DataRowState.Modified
                                If keys.Count = 0 Then Throw New InvalidOperationException("Dynamic SQL generation for the UpdateCommand is not supported against a SelectCommand that does not return any key column information.")
                                Dim cols = present.Where(Function(m) m.Value.Pk = 0 AndAlso Not m.Value.IsIdentity).ToList
                                If cols.Count = 0 Then Continue For
                                ' The WHERE clause compares only the original values of the
                                ' primary-key columns. By default the .NET command builder also
                                ' compares the original values of the other searchable columns, so
                                ' a row changed elsewhere is overwritten here instead of being
                                ' reported as a concurrency violation.
                                cmd.CommandText = "UPDATE " & Tok.Bracket(tbl) & " SET " & String.Join(",", cols.Select(Function(m, i) Tok.Bracket(m.Value.Name) & "=@p" & i)) & " WHERE " & String.Join(" AND ", keys.Select(Function(m, i) Tok.Bracket(m.Value.Name) & "=@k" & i))
                                For i As Integer = 0 To cols.Count - 1
                                    cmd.Parameters.AddWithValue("@p" & i, ToStored(row(cols(i).Key), cols(i).Value.DeclType))
                                Next
                                For i As Integer = 0 To keys.Count - 1
                                    cmd.Parameters.AddWithValue("@k" & i, ToStored(row(keys(i).Key, DataRowVersion.Original), keys(i).Value.DeclType))
                                Next
                            Case DataRowState.Deleted
                                If keys.Count = 0 Then Throw New InvalidOperationException("Dynamic SQL generation for the DeleteCommand is not supported against a SelectCommand that does not return any key column information.")
                                cmd.CommandText = "DELETE FROM " & Tok.Bracket(tbl) & " WHERE " & String.Join(" AND ", keys.Select(Function(m, i) Tok.Bracket(m.Value.Name) & "=@k" & i))
                                For i As Integer = 0 To keys.Count - 1
                                    cmd.Parameters.AddWithValue("@k" & i, ToStored(row(keys(i).Key, DataRowVersion.Original), keys(i).Value.DeclType))
                                Next
                        End Select
                        Dim affected As Integer
                        Try
                            affected = cmd.ExecuteNonQuery()
                        Catch ex As SqliteException
                            Throw New OleDbException(ex.Message.Replace("SQLite error", "").Trim, ex)
                        End Try
                        If affected = 0 Then
                            Dim what As String = If(row.RowState = DataRowState.Deleted, "DeleteCommand", If(row.RowState = DataRowState.Added, "InsertCommand", "UpdateCommand"))
                            Throw New DBConcurrencyException("Concurrency violation: the " & what & " affected 0 of the expected 1 records.")
                        End If
                        n += 1
                        If AcceptChangesDuringUpdate Then row.AcceptChanges()
                    End Using
                Next
                Return n
            Finally
                If wasClosed Then conn.Close()
            End Try
        End Function

    End Class

    ''' <summary>Attached to an adapter, it lets Update write inserted, changed and deleted rows (see OleDbDataAdapter.Update).</summary>
    Public NotInheritable Class OleDbCommandBuilder
        Inherits Global.System.ComponentModel.Component

        Private mAdapter As OleDbDataAdapter

        Public Sub New()
        End Sub

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            DataAdapter = adapter
        End Sub

        ''' <summary>
        ''' Setting this only links the builder and the adapter to each other. The builder has none
        ''' of the .NET builder's GetInsertCommand, GetUpdateCommand, GetDeleteCommand, QuotePrefix
        ''' or QuoteSuffix members.
        ''' </summary>
        Public Property DataAdapter As OleDbDataAdapter
            Get
                Return mAdapter
            End Get
            Set(value As OleDbDataAdapter)
                If mAdapter IsNot Nothing Then mAdapter.Builder = Nothing
                mAdapter = value
                If value IsNot Nothing Then value.Builder = Me
            End Set
        End Property
    End Class

End Namespace
