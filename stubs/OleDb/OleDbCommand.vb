' Replaces: System.Data.OleDb.OleDbCommand and OleDbDataReader (SQL Server through OLE DB; Mono
' throws NotImplementedException). Working replacement: each statement of the command text is
' translated from T-SQL (TSqlTranslator) and run on SQLite; results come back with the .NET
' types SQL Server's provider gives (bit as Boolean, datetime as DateTime, int as Int32...).
' Errors surface as OleDbException with the database's message.
Imports System.Collections
Imports System.Collections.Generic
Imports System.Data.Common
Imports System.Linq
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbCommand
        Inherits DbCommand

        Private mConnection As OleDbConnection
        Private mText As String = ""
        Private mTimeout As Integer = 30
        Private mParamHost As New SqliteCommand

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String)
            mText = cmdText
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            mText = cmdText
            mConnection = connection
        End Sub

        Public Overrides Property CommandText As String
            Get
                Return mText
            End Get
            Set(value As String)
                mText = If(value, "")
            End Set
        End Property

        Public Overrides Property CommandTimeout As Integer
            Get
                Return mTimeout
            End Get
            Set(value As Integer)
                ' The timeout is only stored, since Run never applies it, and a negative value is
                ' accepted here, where OleDbCommand throws ArgumentException.
                mTimeout = value
            End Set
        End Property

        ''' <summary>
        ''' CommandType is stored, but Run always treats the text as statements, so StoredProcedure
        ''' and TableDirect, which OleDbCommand honours, have no effect here.
        ''' </summary>
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.None

        Public Shadows Property Connection As OleDbConnection
            Get
                Return mConnection
            End Get
            Set(value As OleDbConnection)
                mConnection = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return mConnection
            End Get
            Set(value As DbConnection)
                mConnection = DirectCast(value, OleDbConnection)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return mParamHost.Parameters
            End Get
        End Property

        Protected Overrides Property DbTransaction As DbTransaction

        ''' <summary>
        ''' Cancel and Prepare do nothing in this stub, whereas OleDbCommand tries to stop a running
        ''' command and makes a prepared version of the command on the data source.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        ''' <summary>
        ''' Parameters made here are SqliteParameter objects, not OleDbParameter objects as in
        ''' OleDbCommand.
        ''' </summary>
        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New SqliteParameter
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Dim n As Integer = -1
            Run(False, CommandBehavior.Default, n)
            Return n
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Dim n As Integer
            ' Run keeps only the last result set, so this gives the first column of that set's
            ' first row, where OleDbCommand takes the first result set.
            Dim r As OleDbDataReader = Run(True, CommandBehavior.Default, n)
            If r Is Nothing OrElse Not r.Read() Then Return Nothing
            Return r.GetValue(0)
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Dim n As Integer
            Dim r As OleDbDataReader = Run(True, behavior, n)
            If r Is Nothing Then r = New OleDbDataReader(n)
            Return r
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

        ''' <summary>Translates and runs each statement; returns the last result set and the rows affected.</summary>
        Private Function Run(ByVal wantRows As Boolean, ByVal behavior As CommandBehavior, ByRef affected As Integer) As OleDbDataReader
            If mConnection Is Nothing Then Throw New InvalidOperationException("ExecuteReader: Connection property has not been initialized.")
            If mConnection.State <> ConnectionState.Open Then Throw New InvalidOperationException("ExecuteReader requires an open and available Connection. The connection's current state is closed.")
            Dim result As OleDbDataReader = Nothing
            affected = -1
            Dim tr As New TSqlTranslator(mConnection)
            Try
                For Each stmt In SplitStatements(Tokenize(mText))
                    Dim p As SqlPlan = tr.Prepare(stmt)
                    If p Is Nothing Then Continue For
                    If p.Action IsNot Nothing Then
                        Dim n As Integer = p.Action()
                        If n >= 0 Then affected = If(affected < 0, n, affected + n)
                        Continue For
                    End If
                    Using cmd As New SqliteCommand(p.Sql, mConnection.Sqlite)
                        For Each prm As SqliteParameter In mParamHost.Parameters
                            ' Only each parameter's name and value reach SQLite, so direction,
                            ' type and size are ignored and output or return parameters are never
                            ' filled in, unlike OleDbCommand.
                            cmd.Parameters.Add(New SqliteParameter(prm.ParameterName, prm.Value))
                        Next
                        If p.IsDml OrElse Not wantRows Then
                            Dim n As Integer = cmd.ExecuteNonQuery()
                            If p.IsDml Then affected = If(affected < 0, n, affected + n)
                        Else
                            Using r = cmd.ExecuteReader()
                                ' Of the behavior flags only SchemaOnly is honoured;
                                ' CloseConnection, for one, does not close the connection when the
                                ' reader closes, as it does with OleDbCommand, and each later
                                ' statement that returns columns replaces the earlier reader.
                                If r.FieldCount > 0 Then result = New OleDbDataReader(r, mConnection, (behavior And CommandBehavior.SchemaOnly) <> 0, p.Hints)
                            End Using
                        End If
                    End Using
                Next
            Catch ex As OleDbException
                Throw
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message.Replace("SQLite error" & vbCrLf, "").Replace("SQLite error" & vbLf, "").Trim, ex)
            Catch ex As Exception When Not TypeOf ex Is InvalidOperationException
                Throw New OleDbException(ex.Message, ex)
            Finally
                mConnection.DetachFiles()
            End Try
            If result IsNot Nothing Then result.SetRecordsAffected(affected)
            Return result
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then mParamHost.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

    ''' <summary>A result set read in full from SQLite, typed as SQL Server's provider would type it.</summary>
    Public NotInheritable Class OleDbDataReader
        Inherits DbDataReader

        Private mNames As New List(Of String)
        Private mTypes As New List(Of Type)
        Private mDecl As New List(Of String)
        Private mBaseTable As New List(Of String)
        Private mBaseColumn As New List(Of String)
        Private mRows As New List(Of Object())
        Private mPos As Integer = -1
        Private mClosed As Boolean
        Private mAffected As Integer = -1
        Private mConn As OleDbConnection

        Friend Sub New(ByVal affected As Integer)
            mAffected = affected
        End Sub

        Friend Sub New(ByVal r As SqliteDataReader, ByVal conn As OleDbConnection, ByVal schemaOnly As Boolean, ByVal hints As Dictionary(Of String, Type))
            mConn = conn
            Dim n As Integer = r.FieldCount
            Dim st As DataTable = Nothing
            Try
                st = r.GetSchemaTable()
            Catch
            End Try
            For i As Integer = 0 To n - 1
                mNames.Add(r.GetName(i))
                Dim decl As String = Nothing
                Try
                    decl = r.GetDataTypeName(i)
                Catch
                End Try
                mDecl.Add(If(decl, ""))
                Dim bt As String = "", bc As String = ""
                If st IsNot Nothing AndAlso i < st.Rows.Count Then
                    If st.Columns.Contains("BaseTableName") AndAlso Not Convert.IsDBNull(st.Rows(i)("BaseTableName")) Then bt = CStr(st.Rows(i)("BaseTableName"))
                    If st.Columns.Contains("BaseColumnName") AndAlso Not Convert.IsDBNull(st.Rows(i)("BaseColumnName")) Then bc = CStr(st.Rows(i)("BaseColumnName"))
                End If
                mBaseTable.Add(bt)
                mBaseColumn.Add(bc)
            Next
            Dim raw As New List(Of Object())
            If Not schemaOnly Then
                While r.Read()
                    Dim v(n - 1) As Object
                    For i As Integer = 0 To n - 1
                        Try
                            v(i) = r.GetValue(i)
                        Catch
                            v(i) = DBNull.Value
                        End Try
                    Next
                    raw.Add(v)
                End While
            End If
            For i As Integer = 0 To n - 1
                Dim t As Type = NetType(mDecl(i))
                If t Is Nothing AndAlso hints IsNot Nothing AndAlso hints.ContainsKey(mNames(i)) Then t = hints(mNames(i))
                If t Is Nothing Then t = Infer(raw, i)
                mTypes.Add(t)
            Next
            For Each v In raw
                For i As Integer = 0 To n - 1
                    v(i) = FromStored(v(i), mTypes(i))
                Next
                mRows.Add(v)
            Next
        End Sub

        ''' <summary>The type of an expression column, from its values.</summary>
        Private Shared Function Infer(ByVal raw As List(Of Object()), ByVal i As Integer) As Type
            Dim hasInt As Boolean, hasReal As Boolean, hasText As Boolean, allDates As Boolean = True, any As Boolean
            Dim d As DateTime
            For Each v In raw
                Dim o = v(i)
                If o Is Nothing OrElse TypeOf o Is DBNull Then Continue For
                any = True
                If TypeOf o Is Int64 OrElse TypeOf o Is Int32 Then
                    hasInt = True
                    allDates = False
                ElseIf TypeOf o Is Double OrElse TypeOf o Is Single OrElse TypeOf o Is Decimal Then
                    hasReal = True
                    allDates = False
                ElseIf TypeOf o Is DateTime Then
                ElseIf TypeOf o Is Boolean Then
                    hasInt = True
                    allDates = False
                Else
                    hasText = True
                    Dim s As String = o.ToString
                    If Not (s.Length >= 19 AndAlso s(4) = "-"c AndAlso s(10) = " "c AndAlso DateTime.TryParseExact(s.Substring(0, 19), DateFmt, Inv, Globalization.DateTimeStyles.None, d)) Then allDates = False
                End If
            Next
            If Not any Then Return GetType(String)
            If hasText Then Return If(allDates, GetType(DateTime), GetType(String))
            If allDates Then Return GetType(DateTime)
            If hasReal Then Return GetType(Double)
            Return GetType(Int32)
        End Function

        Friend Sub SetRecordsAffected(ByVal n As Integer)
            mAffected = n
        End Sub

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return mNames.Count
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return mRows.Count > 0
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return mClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return mAffected
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Sub Close()
            mClosed = True
        End Sub

        Public Overrides Function Read() As Boolean
            If mClosed Then Throw New InvalidOperationException("Invalid attempt to call Read when reader is closed.")
            mPos += 1
            Return mPos < mRows.Count
        End Function

        ''' <summary>
        ''' Only one result set is ever kept, so NextResult always reports no more, unlike
        ''' OleDbDataReader over a batch with several.
        ''' </summary>
        Public Overrides Function NextResult() As Boolean
            mPos = mRows.Count
            Return False
        End Function

        Private Function Cur() As Object()
            If mPos < 0 OrElse mPos >= mRows.Count Then Throw New InvalidOperationException("No data exists for the row/column.")
            Return mRows(mPos)
        End Function

        ''' <summary>
        ''' Values stay readable after Close in this stub, whereas OleDbDataReader throws
        ''' InvalidOperationException once it is closed.
        ''' </summary>
        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Return Cur()(ordinal)
        End Function

        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Dim r = Cur()
            Dim n As Integer = Math.Min(values.Length, r.Length)
            Array.Copy(r, values, n)
            Return n
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return TypeOf Cur()(ordinal) Is DBNull
        End Function

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return mNames(ordinal)
        End Function

        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            For i As Integer = 0 To mNames.Count - 1
                If String.Equals(mNames(i), name, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Throw New IndexOutOfRangeException(name)
        End Function

        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return mDecl(ordinal)
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return mTypes(ordinal)
        End Function

        ''' <summary>
        ''' The typed getters convert with Convert, so an Int32 column can be read as Boolean or
        ''' Double, whereas OleDbDataReader does no conversion and throws InvalidCastException when
        ''' the value is not already of the asked type.
        ''' </summary>
        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return Convert.ToBoolean(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return Convert.ToByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Dim b() As Byte = TryCast(GetValue(ordinal), Byte())
            If b Is Nothing Then Return 0
            If buffer Is Nothing Then Return b.Length
            Dim n As Integer = CInt(Math.Max(0, Math.Min(length, b.Length - dataOffset)))
            Array.Copy(b, dataOffset, buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return GetString(ordinal)(0)
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Dim s As String = GetString(ordinal)
            If buffer Is Nothing Then Return s.Length
            Dim n As Integer = CInt(Math.Max(0, Math.Min(length, s.Length - dataOffset)))
            s.CopyTo(CInt(dataOffset), buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As DateTime
            Return Convert.ToDateTime(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return Convert.ToDecimal(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return Convert.ToDouble(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return Convert.ToSingle(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return New Guid(GetString(ordinal))
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return Convert.ToInt16(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return Convert.ToInt32(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return Convert.ToInt64(GetValue(ordinal))
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return Convert.ToString(GetValue(ordinal))
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        ''' <summary>The column schema as SQL Server's provider reports it (types, sizes, keys, identity).</summary>
        Public Overrides Function GetSchemaTable() As DataTable
            Dim t As New DataTable("SchemaTable")
            t.Columns.Add("ColumnName", GetType(String))
            t.Columns.Add("ColumnOrdinal", GetType(Integer))
            t.Columns.Add("ColumnSize", GetType(Integer))
            t.Columns.Add("NumericPrecision", GetType(Short))
            t.Columns.Add("NumericScale", GetType(Short))
            t.Columns.Add("DataType", GetType(Type))
            t.Columns.Add("ProviderType", GetType(Integer))
            t.Columns.Add("IsLong", GetType(Boolean))
            t.Columns.Add("AllowDBNull", GetType(Boolean))
            t.Columns.Add("IsReadOnly", GetType(Boolean))
            t.Columns.Add("IsRowVersion", GetType(Boolean))
            t.Columns.Add("IsUnique", GetType(Boolean))
            t.Columns.Add("IsKey", GetType(Boolean))
            t.Columns.Add("IsAutoIncrement", GetType(Boolean))
            t.Columns.Add("IsExpression", GetType(Boolean))
            t.Columns.Add("IsAliased", GetType(Boolean))
            t.Columns.Add("IsHidden", GetType(Boolean))
            t.Columns.Add("BaseSchemaName", GetType(String))
            t.Columns.Add("BaseCatalogName", GetType(String))
            t.Columns.Add("BaseTableName", GetType(String))
            t.Columns.Add("BaseColumnName", GetType(String))
            t.Columns.Add("DataTypeName", GetType(String))
            ' keys count only when every key column of the one base table is in the result
            Dim tables = mBaseTable.Where(Function(x) x <> "").Distinct(StringComparer.OrdinalIgnoreCase).ToList
            Dim keyOk As Boolean = False
            Dim info As List(Of ColInfo) = Nothing
            If tables.Count = 1 AndAlso mConn IsNot Nothing AndAlso mConn.State = ConnectionState.Open Then
                info = mConn.Columns(tables(0))
                If info IsNot Nothing Then
                    Dim pks = info.Where(Function(c) c.Pk > 0).ToList
                    keyOk = pks.Count > 0 AndAlso pks.All(Function(c) mBaseColumn.Any(Function(b) b.Equals(c.Name, StringComparison.OrdinalIgnoreCase)))
                End If
            End If
            For i As Integer = 0 To mNames.Count - 1
                Dim r = t.NewRow
                Dim ci As ColInfo = Nothing
                If info IsNot Nothing AndAlso mBaseColumn(i) <> "" Then ci = info.FirstOrDefault(Function(c) c.Name.Equals(mBaseColumn(i), StringComparison.OrdinalIgnoreCase))
                Dim decl As String = mDecl(i)
                r("ColumnName") = mNames(i)
                r("ColumnOrdinal") = i
                r("ColumnSize") = If(decl <> "", TypeSize(decl), If(mTypes(i) Is GetType(String), 8000, 8))
                r("NumericPrecision") = If(mTypes(i) Is GetType(Double), CShort(15), If(mTypes(i) Is GetType(Int32), CShort(10), CShort(255)))
                r("NumericScale") = CShort(255)
                r("DataType") = mTypes(i)
                ' ProviderType is always 0 and BaseSchemaName always dbo in this stub, whereas
                ' OleDbDataReader reports each column's OleDbType code and its actual schema.
                r("ProviderType") = 0
                r("IsLong") = IsLongType(decl)
                r("AllowDBNull") = If(ci Is Nothing, True, Not ci.NotNull)
                r("IsReadOnly") = mBaseColumn(i) = ""
                r("IsRowVersion") = False
                r("IsUnique") = keyOk AndAlso ci IsNot Nothing AndAlso ci.Pk > 0 AndAlso info.Where(Function(c) c.Pk > 0).Count = 1
                r("IsKey") = keyOk AndAlso ci IsNot Nothing AndAlso ci.Pk > 0
                r("IsAutoIncrement") = ci IsNot Nothing AndAlso ci.IsIdentity
                r("IsExpression") = mBaseColumn(i) = ""
                r("IsAliased") = ci IsNot Nothing AndAlso Not ci.Name.Equals(mNames(i), StringComparison.OrdinalIgnoreCase)
                r("IsHidden") = False
                r("BaseSchemaName") = "dbo"
                r("BaseCatalogName") = If(mConn IsNot Nothing, mConn.Database, "")
                r("BaseTableName") = If(ci IsNot Nothing, CObj(tables(0)), CObj(If(mBaseTable(i) = "", DBNull.Value, CObj(mBaseTable(i)))))
                r("BaseColumnName") = If(mBaseColumn(i) = "", CObj(mNames(i)), CObj(mBaseColumn(i)))
                r("DataTypeName") = decl
                t.Rows.Add(r)
            Next
            Return t
        End Function

    End Class

End Namespace
