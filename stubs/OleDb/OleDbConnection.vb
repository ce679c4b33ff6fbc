' Replaces: System.Data.OleDb.OleDbConnection (SQL Server through OLE DB; Mono throws
' NotImplementedException). Working replacement over Mono.Data.Sqlite (libsqlite3): the
' connection string cDatabase builds ("Provider=..;Data Source=addr[,port][\instance];
' Database=..;Uid=..;Pwd=..") names a folder (addr; a relative one lies beside the program) that
' holds one SQLite file per database, <Database>.db. Provider, port, instance, user and password
' are kept and ignored. "master" is an empty in-memory database that serves BACKUP/RESTORE.
' Another database (db.dbo.t, and a linked server's srv.db.dbo.t) is the file <db>.db in that
' folder; a Jet file that OPENDATASOURCE names is an SQLite file at that same path.
Imports System.Collections.Generic
Imports System.Data.Common
Imports System.IO
Imports System.Linq
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Unlike the .NET OleDbException, which has no public constructor and reports its details
    ''' through an Errors collection, this one is built directly from a message and an optional
    ''' inner exception, and it has no Errors collection.
    ''' </summary>
    Public NotInheritable Class OleDbException
        Inherits DbException

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class

    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Private mConnectionString As String = ""
        Private mState As ConnectionState = ConnectionState.Closed
        Private mDatabase As String = ""
        Private mFolder As String = ""
        Private mProvider As String = ""
        Friend Sqlite As SqliteConnection
        Private mColumns As New Dictionary(Of String, List(Of ColInfo))(StringComparer.OrdinalIgnoreCase)
        Private mTextNames As HashSet(Of String)
        Private mOtherNames As HashSet(Of String)
        Private mAttached As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Private mFiles As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return mConnectionString
            End Get
            Set(value As String)
                If mState = ConnectionState.Open Then Throw New InvalidOperationException("Not allowed to change the 'ConnectionString' property. The connection's current state is open.")
                mConnectionString = If(value, "")
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return mDatabase
            End Get
        End Property

        ''' <summary>
        ''' This property returns an empty string until Open runs, and after that it gives the
        ''' resolved full folder path with the port and instance removed. The .NET property instead
        ''' reports the connection string's Data Source value, whether or not the connection is
        ''' open.
        ''' </summary>
        Public Overrides ReadOnly Property DataSource As String
            Get
                Return mFolder
            End Get
        End Property

        ''' <summary>
        ''' This property stays empty until Open parses the connection string, whereas the .NET
        ''' property gives the Provider clause as soon as ConnectionString is set.
        ''' </summary>
        Public ReadOnly Property Provider As String
            Get
                Return mProvider
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                If Sqlite Is Nothing Then Throw New InvalidOperationException("Invalid operation. The connection is closed.")
                Return Sqlite.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return mState
            End Get
        End Property

        ''' <summary>Updates State from the underlying connection (closed when it was lost).</summary>
        Public Sub ResetState()
            If mState = ConnectionState.Open AndAlso (Sqlite Is Nothing OrElse Sqlite.State <> ConnectionState.Open) Then mState = ConnectionState.Closed
        End Sub

        Private Shared Function Parse(ByVal cs As String) As Dictionary(Of String, String)
            Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each part In cs.Split(";"c)
                Dim p As Integer = part.IndexOf("="c)
                If p > 0 Then d(part.Substring(0, p).Trim) = part.Substring(p + 1).Trim.Trim("'"c, """"c)
            Next
            Return d
        End Function

        ''' <summary>The folder the Data Source address names (port and instance dropped).</summary>
        Private Shared Function FolderOf(ByVal address As String) As String
            Dim a As String = address
            Dim c As Integer = a.IndexOf(","c)
            If c >= 0 Then a = a.Substring(0, c)
            Dim b As Integer = a.LastIndexOf("\"c)
            If b > 0 AndAlso a.IndexOf("/"c) < 0 AndAlso Not (b = 2 AndAlso a(1) = ":"c) Then a = a.Substring(0, b)
            If a = "" OrElse a = "." OrElse a.Equals("(local)", StringComparison.OrdinalIgnoreCase) Then a = "."
            If Not Path.IsPathRooted(a) Then a = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, a)
            Return Path.GetFullPath(a)
        End Function

        Friend Function FileFor(ByVal db As String) As String
            Return Path.Combine(mFolder, db & ".db")
        End Function

        Public Overrides Sub Open()
            If mState = ConnectionState.Open Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            Dim d = Parse(mConnectionString)
            mProvider = If(d.ContainsKey("Provider"), d("Provider"), "")
            Dim ds As String = If(d.ContainsKey("Data Source"), d("Data Source"), If(d.ContainsKey("Server"), d("Server"), ""))
            ' The .NET class opens Jet, ACE or Visual FoxPro data when such a provider is
            ' installed, but here any provider whose name contains one of those words always fails
            ' with the provider-not-registered error.
            If mProvider.IndexOf("Jet", StringComparison.OrdinalIgnoreCase) >= 0 OrElse mProvider.IndexOf("ACE", StringComparison.OrdinalIgnoreCase) >= 0 OrElse mProvider.IndexOf("vfp", StringComparison.OrdinalIgnoreCase) >= 0 Then
                Throw New OleDbException("The '" & mProvider & "' provider is not registered on the local machine.")
            End If
            If ds = "" Then Throw New OleDbException("[DBNETLIB][ConnectionOpen (Connect()).]SQL Server does not exist or access denied.")
            mFolder = FolderOf(ds)
            mDatabase = If(d.ContainsKey("Database"), d("Database"), If(d.ContainsKey("Initial Catalog"), d("Initial Catalog"), "master"))
            If mDatabase = "" Then mDatabase = "master"
            If Not Directory.Exists(mFolder) Then Throw New OleDbException("[DBNETLIB][ConnectionOpen (Connect()).]SQL Server does not exist or access denied. (No folder " & mFolder & ")")
            Dim file As String
            If mDatabase.Equals("master", StringComparison.OrdinalIgnoreCase) Then
                file = ":memory:"
            Else
                file = FileFor(mDatabase)
                If Not IO.File.Exists(file) Then Throw New OleDbException("Cannot open database """ & mDatabase & """ requested by the login. The login failed. (No file " & file & ")")
            End If
            TSqlFunctions.Register()
            ' Enlist=False: the program uses no transactions, and an ambient one (a WCF WSHttpBinding call
            ' leaves one on the thread under Mono) would hold every later connection's BEGIN on the lock.
            Dim sc As New SqliteConnection("Data Source=" & file & ";Version=3;Default Timeout=30;Enlist=False")
            Try
                sc.Open()
            Catch ex As Exception
                sc.Dispose()
                Throw New OleDbException(ex.Message, ex)
            End Try
            Sqlite = sc
            mAttached.Clear()
            mFiles.Clear()
            SchemaChanged()
            mState = ConnectionState.Open
            OnStateChange(New StateChangeEventArgs(ConnectionState.Closed, ConnectionState.Open))
        End Sub

        Public Overrides Sub Close()
            If Sqlite IsNot Nothing Then
                Sqlite.Close()
                Sqlite.Dispose()
                Sqlite = Nothing
            End If
            If mState = ConnectionState.Open Then
                mState = ConnectionState.Closed
                OnStateChange(New StateChangeEventArgs(ConnectionState.Open, ConnectionState.Closed))
            End If
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>
        ''' The .NET method needs an open connection and throws InvalidOperationException otherwise.
        ''' This one closes the connection (raising StateChange), rewrites ConnectionString with the
        ''' new Database from the parsed pairs, and reopens it. So it also opens a connection that
        ''' was closed, and it leaves ConnectionString changed.
        ''' </summary>
        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Close()
            Dim d = Parse(mConnectionString)
            d("Database") = databaseName
            mConnectionString = String.Join(";", d.Select(Function(kv) kv.Key & "=" & kv.Value))
            Open()
        End Sub

        ''' <summary>
        ''' This always throws NotSupportedException, while the .NET class begins a transaction at
        ''' the given isolation level.
        ''' </summary>
        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Throw New NotSupportedException("Transactions are not used by this program.")
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        ' ------------------------------------------------ used by the translator

        Friend Function RunSql(ByVal sql As String) As Integer
            Using cmd As New SqliteCommand(sql, Sqlite)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Friend Sub SchemaChanged()
            mColumns.Clear()
            mTextNames = Nothing
            mOtherNames = Nothing
        End Sub

        Friend Function IndexExists(ByVal name As String) As Boolean
            Using cmd As New SqliteCommand("SELECT COUNT(*) FROM sqlite_master WHERE type='index' AND name=@n COLLATE NOCASE", Sqlite)
                cmd.Parameters.AddWithValue("@n", name)
                Return Convert.ToInt64(cmd.ExecuteScalar) > 0
            End Using
        End Function

        ''' <summary>The columns of a table (declared SQL Server types), or Nothing when there is no such table.</summary>
        Friend Function Columns(ByVal table As String) As List(Of ColInfo)
            If table Is Nothing Then Return Nothing
            Dim l As List(Of ColInfo) = Nothing
            If mColumns.TryGetValue(table, l) Then Return l
            Dim schema As String = "main"
            Dim tname As String = table
            Dim dot As Integer = table.IndexOf("."c)
            If dot > 0 AndAlso mAttached.Contains(table.Substring(0, dot)) Then
                schema = table.Substring(0, dot)
                tname = table.Substring(dot + 1)
            End If
            Dim sql As String = Nothing
            Using cmd As New SqliteCommand("SELECT sql FROM " & Tok.Bracket(schema) & ".sqlite_master WHERE type='table' AND name=@n COLLATE NOCASE", Sqlite)
                cmd.Parameters.AddWithValue("@n", tname)
                Dim o = cmd.ExecuteScalar
                If o Is Nothing OrElse TypeOf o Is DBNull Then
                    mColumns(table) = Nothing
                    Return Nothing
                End If
                sql = CStr(o)
            End Using
            l = New List(Of ColInfo)
            Dim auto As Boolean = sql.IndexOf("AUTOINCREMENT", StringComparison.OrdinalIgnoreCase) >= 0
            Using cmd As New SqliteCommand("SELECT name,type,""notnull"",dflt_value,pk FROM pragma_table_info(@n," & Tok.Quote(schema) & ")", Sqlite)
                cmd.Parameters.AddWithValue("@n", tname)
                Using r = cmd.ExecuteReader
                    While r.Read
                        Dim c As New ColInfo With {.Name = r.GetString(0), .DeclType = If(r.IsDBNull(1), "", r.GetString(1)), .NotNull = Convert.ToInt64(r.GetValue(2)) <> 0, .Dflt = If(r.IsDBNull(3), Nothing, Convert.ToString(r.GetValue(3))), .Pk = CInt(Convert.ToInt64(r.GetValue(4)))}
                        c.IsIdentity = auto AndAlso c.Pk = 1 AndAlso c.DeclType.Equals("INTEGER", StringComparison.OrdinalIgnoreCase)
                        l.Add(c)
                    End While
                End Using
            End Using
            mColumns(table) = l
            Return l
        End Function

        Private Sub LoadNames()
            mTextNames = New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            mOtherNames = New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Dim tables As New List(Of String)
            Using cmd As New SqliteCommand("SELECT name FROM sqlite_master WHERE type='table'", Sqlite)
                Using r = cmd.ExecuteReader
                    While r.Read
                        tables.Add(r.GetString(0))
                    End While
                End Using
            End Using
            For Each t In tables
                For Each c In Columns(t)
                    If IsTextType(c.DeclType) Then mTextNames.Add(c.Name) Else mOtherNames.Add(c.Name)
                Next
            Next
        End Sub

        ''' <summary>Names of text columns in any table (for telling string + from numeric +).</summary>
        Friend ReadOnly Property TextColumnNames As HashSet(Of String)
            Get
                If mTextNames Is Nothing Then LoadNames()
                Return mTextNames
            End Get
        End Property

        Friend ReadOnly Property OtherColumnNames As HashSet(Of String)
            Get
                If mOtherNames Is Nothing Then LoadNames()
                Return mOtherNames
            End Get
        End Property

        ''' <summary>Another database on the same "server" (db.dbo.table): its file in the same folder.</summary>
        Friend Sub AttachDatabase(ByVal db As String)
            If mAttached.Contains(db) Then Return
            Dim f As String = FileFor(db)
            If Not IO.File.Exists(f) Then Throw New OleDbException("Database '" & db & "' does not exist. Make sure that the name is entered correctly.")
            Using cmd As New SqliteCommand("ATTACH DATABASE @f AS " & Tok.Bracket(db), Sqlite)
                cmd.Parameters.AddWithValue("@f", f)
                cmd.ExecuteNonQuery()
            End Using
            mAttached.Add(db)
        End Sub

        ''' <summary>A Jet file (OPENDATASOURCE ... Data Source=file): the SQLite file at that path, attached until the command ends; returns its alias.</summary>
        Friend Function AttachFile(ByVal sFile As String) As String
            Dim a As String = Nothing
            If mFiles.TryGetValue(sFile, a) Then Return a
            If Not IO.File.Exists(sFile) Then Throw New OleDbException("OLE DB provider ""Microsoft.Jet.OLEDB.4.0"" for linked server ""(null)"" reported an error. Could not find file '" & sFile & "'.")
            a = "mdb" & mFiles.Count & "_" & Path.GetFileNameWithoutExtension(sFile)
            Using cmd As New SqliteCommand("ATTACH DATABASE @f AS " & Tok.Bracket(a), Sqlite)
                cmd.Parameters.AddWithValue("@f", sFile)
                cmd.ExecuteNonQuery()
            End Using
            mFiles(sFile) = a
            mAttached.Add(a)
            Return a
        End Function

        ''' <summary>Detaches the files AttachFile attached (SQLite attaches only a few databases at once).</summary>
        Friend Sub DetachFiles()
            If mFiles.Count = 0 OrElse Sqlite Is Nothing Then Return
            For Each a In mFiles.Values
                RunSql("DETACH DATABASE " & Tok.Bracket(a))
                mAttached.Remove(a)
            Next
            mFiles.Clear()
            SchemaChanged()
        End Sub

    End Class

End Namespace
