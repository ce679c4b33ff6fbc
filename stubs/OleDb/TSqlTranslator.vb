' Replaces: part of System.Data.OleDb (SQL Server through OLE DB), which Mono does not implement.
' Working replacement: rewrites one T-SQL statement the program sends into what SQLite runs
' (TOP, OUTER APPLY, FOR XML PATH, + on strings, CAST/CONVERT/DATEDIFF units, @@IDENTITY,
' dbo. and db.dbo. names, catalog views, UPDATE..FROM, DELETE alias FROM, SELECT..INTO,
' TRUNCATE, and the DDL: CREATE TABLE/INDEX, ALTER TABLE, sp_rename, BACKUP/RESTORE). The sync
' modules' sources: linked servers (srv.db.dbo.t, srv.db..t) are the attached <db>.db, and
' OPENDATASOURCE('Microsoft.Jet.OLEDB.4.0','Data Source=file')...t the SQLite file at that path.
' Functions SQLite lacks are registered in TSqlFunctions.
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Rewrites one tokenised T-SQL statement so that it can run on SQLite, and returns a plan that
    ''' is either new SQL text, with a flag for DML and, for a SELECT, .NET types for its
    ''' CONVERT/CAST columns, or a deferred action that does the work itself. Prepare is the entry
    ''' point. It first sends statements with side effects (DDL, sp_rename, BACKUP, RESTORE,
    ''' TRUNCATE and SELECT..INTO) to actions. It returns Nothing for statements it accepts but
    ''' skips. Every other statement goes through name resolution (StripNames), then expression
    ''' rewriting (Rewrite), then a fix for its own statement kind, then date normalisation, in that
    ''' order. Literals that CoerceLiteral has already converted carry Done, so NormaliseDates
    ''' leaves them alone. All of the methods share the connection Cn: they read its column lists to
    ''' decide on types and on string concatenation, attach other database files through it, and
    ''' call SchemaChanged after they change the schema.
    ''' </summary>
    Friend Class SqlPlan
        Public Sql As String
        Public Action As Func(Of Integer)
        Public IsDml As Boolean
        ''' <summary>Types of CONVERT/CAST columns of the select list, by column name.</summary>
        Public Hints As Dictionary(Of String, Type)
    End Class

    Friend Class TSqlTranslator

        Private ReadOnly Cn As OleDbConnection

        Private Shared ReadOnly DateLit As New Regex("^(\d{4}-\d{1,2}-\d{1,2}( \d{1,2}:\d{2}(:\d{2}(\.\d+)?)?)?|\d{1,2} [A-Za-z]{3} \d{4})$")
        Private Shared ReadOnly StringFuncs As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "UPPER", "LOWER", "LTRIM", "RTRIM", "TRIM", "TSQL_LEFT", "TSQL_RIGHT", "SUBSTRING", "SUBSTR", "REPLACE", "STUFF", "CONCAT", "SPACE", "CHAR", "NCHAR", "DATENAME", "REPLICATE", "FORMAT", "STR", "group_concat"}
        Private Shared ReadOnly Renamed As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"ISNULL", "IFNULL"}, {"LEFT", "TSQL_LEFT"}, {"RIGHT", "TSQL_RIGHT"}, {"CEILING", "TSQL_CEILING"}, {"FLOOR", "TSQL_FLOOR"}}
        Private Shared ReadOnly UnitFuncs As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {"DATEDIFF", "DATEADD", "DATEPART", "DATENAME"}
        Private Shared ReadOnly NotAlias As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "WHERE", "ORDER", "GROUP", "HAVING", "JOIN", "LEFT", "RIGHT", "INNER", "OUTER", "CROSS", "FULL", "ON", "UNION", "FOR", "SET", "FROM", "INTO", "VALUES", "SELECT", "WITH"}

        Public Sub New(ByVal conn As OleDbConnection)
            Cn = conn
        End Sub

        Private Shared Function Err(ByVal msg As String) As OleDbException
            Return New OleDbException(msg)
        End Function

        ' ---------------------------------------------------------------- entry

        Public Function Prepare(ByVal t As List(Of Tok)) As SqlPlan
            If t.Count = 0 Then Return Nothing
            If t(0).IsW("EXEC") OrElse t(0).IsW("EXECUTE") Then t.RemoveAt(0)
            If t.Count = 0 Then Return Nothing
            Dim first As String = t(0).Text.ToUpperInvariant

            Select Case first
                ' These statements have no effect here, unlike SQL Server, where USE switches the
                ' current database and SET, DBCC, CHECKPOINT and sp_configure change options or
                ' act on the server.
                Case "SP_CONFIGURE", "RECONFIGURE", "SET", "USE", "DBCC", "CHECKPOINT"
                    Return Nothing
                Case "SP_RENAME"
                    Return Act(Function() SpRename(t))
                Case "SP_ADDLINKEDSERVER", "SP_ADDLINKEDSRVLOGIN", "SP_DROPSERVER", "SP_DROPLINKEDSRVLOGIN"
                    ' a linked server is the attached file of the database its four-part names give
                    Return Nothing
                Case "BACKUP"
                    Return Act(Function() Backup(t))
                Case "RESTORE"
                    Return Act(Function() Restore(t))
                Case "ALTER"
                    ' ALTER DATABASE is accepted and does nothing here, whereas SQL Server changes
                    ' the database's settings.
                    If t.Count > 1 AndAlso t(1).IsW("DATABASE") Then Return Nothing
                    StripNames(t)
                    Return Act(Function() AlterTable(t))
                Case "CREATE"
                    StripNames(t)
                    Dim k As Integer = 1
                    While k < t.Count AndAlso (t(k).IsW("UNIQUE") OrElse t(k).IsW("CLUSTERED") OrElse t(k).IsW("NONCLUSTERED"))
                        k += 1
                    End While
                    If k < t.Count AndAlso t(k).IsW("TABLE") Then Return Act(Function() CreateTable(t))
                    If k < t.Count AndAlso t(k).IsW("INDEX") Then Return Act(Function() CreateIndex(t))
                    Return Ddl(Join(t))
                Case "DROP"
                    StripNames(t)
                    If t.Count > 1 AndAlso t(1).IsW("INDEX") Then Return Act(Function() DropIndex(t))
                    Return Ddl(Join(t))
                Case "TRUNCATE"
                    StripNames(t)
                    Return Act(Function() Truncate(t))
            End Select

            StripNames(t)
            Rewrite(t)

            If first = "SELECT" Then
                Dim iInto As Integer = FindTop(t, 1, t.Count, "INTO")
                Dim iFrom As Integer = FindTop(t, 1, t.Count, "FROM")
                If iInto > 0 AndAlso (iFrom < 0 OrElse iInto < iFrom) Then Return Act(Function() SelectInto(t, iInto))
            ElseIf first = "UPDATE" Then
                FixUpdate(t)
            ElseIf first = "DELETE" Then
                FixDelete(t)
            ElseIf first = "INSERT" Then
                FixInsert(t)
            ElseIf first = "WITH" Then
                FixCteDelete(t)
            End If
            NormaliseDates(t)
            Dim p As New SqlPlan With {.Sql = Join(t), .IsDml = (first = "UPDATE" OrElse first = "DELETE" OrElse first = "INSERT" OrElse t(0).IsW("DELETE"))}
            If first = "SELECT" Then p.Hints = TypeHints(t)
            Return p
        End Function

        ''' <summary>SQL Server types CONVERT(type, x) [alias] as type; SQLite's function results carry none.</summary>
        Private Function TypeHints(ByVal t As List(Of Tok)) As Dictionary(Of String, Type)
            Dim h As New Dictionary(Of String, Type)(StringComparer.OrdinalIgnoreCase)
            Dim fr As Integer = FindTop(t, 1, t.Count, "FROM")
            If fr < 0 Then fr = t.Count
            For Each item In SplitTop(t, 1, fr)
                If item.Count >= 5 AndAlso item(0).IsW("TSQL_CONVERT") AndAlso item(2).Kind = TK.Str Then
                    Dim cl As Integer = CloseOf(item, 1)
                    Dim nt As Type = NetType(item(2).StrValue)
                    If nt IsNot Nothing AndAlso cl > 0 AndAlso cl < item.Count - 1 AndAlso item.Last.IsName Then h(item.Last.Name) = nt
                End If
            Next
            Return h
        End Function

        Private Function Act(ByVal f As Func(Of Integer)) As SqlPlan
            Return New SqlPlan With {.Action = f}
        End Function

        Private Function Ddl(ByVal sql As String) As SqlPlan
            Return Act(Function()
                           Cn.RunSql(sql)
                           Cn.SchemaChanged()
                           Return -1
                       End Function)
        End Function

        ' ---------------------------------------------------------------- names

        ''' <summary>Drops dbo. prefixes, resolves db.dbo.table, srv.db.dbo.table, OPENDATASOURCE and the catalog views.</summary>
        Private Sub StripNames(ByVal t As List(Of Tok))
            Dim i As Integer = 0
            While i < t.Count
                ' OPENDATASOURCE('Microsoft.Jet.OLEDB.4.0','Data Source=file')...table -> alias.table
                If t(i).IsW("OPENDATASOURCE") AndAlso i + 1 < t.Count AndAlso t(i + 1).IsS("(") Then
                    Dim cl As Integer = CloseOf(t, i + 1)
                    Dim args = SplitTop(t, i + 2, cl)
                    Dim sFile As String = Nothing
                    If args.Count = 2 AndAlso args(1).Count = 1 AndAlso args(1)(0).Kind = TK.Str Then
                        For Each part In args(1)(0).StrValue.Split(";"c)
                            Dim eq As Integer = part.IndexOf("="c)
                            If eq > 0 AndAlso part.Substring(0, eq).Trim.Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then sFile = part.Substring(eq + 1).Trim
                        Next
                    End If
                    If sFile Is Nothing OrElse cl + 3 >= t.Count OrElse Not (t(cl + 1).IsS(".") AndAlso t(cl + 2).IsS(".") AndAlso t(cl + 3).IsS(".")) Then Throw Err("OPENDATASOURCE needs 'Data Source=file' and ...table.")
                    t.RemoveRange(i, cl + 3 - i)
                    t.Insert(i, New Tok(TK.Ident, Tok.Bracket(Cn.AttachFile(sFile))))
                    i += 2
                    Continue While
                End If
                ' db.INFORMATION_SCHEMA.TABLES / INFORMATION_SCHEMA.TABLES
                If t(i).IsName AndAlso t(i).Name.Equals("INFORMATION_SCHEMA", StringComparison.OrdinalIgnoreCase) AndAlso i + 2 < t.Count AndAlso t(i + 1).IsS(".") AndAlso t(i + 2).Name.Equals("TABLES", StringComparison.OrdinalIgnoreCase) Then
                    Dim start As Integer = i
                    If i >= 2 AndAlso t(i - 1).IsS(".") AndAlso t(i - 2).IsName Then start = i - 2
                    t.RemoveRange(start, i + 3 - start)
                    ' Only base tables are listed here, and TABLE_SCHEMA is always dbo. SQL
                    ' Server's INFORMATION_SCHEMA.TABLES also lists views, with TABLE_TYPE 'VIEW'.
                    t.InsertRange(start, Tokenize("(SELECT " & Tok.Quote(Cn.Database) & " AS TABLE_CATALOG,'dbo' AS TABLE_SCHEMA,name AS TABLE_NAME,'BASE TABLE' AS TABLE_TYPE FROM sqlite_master WHERE type='table' AND name NOT LIKE 'sqlite%' AND name NOT LIKE '\_\_%' ESCAPE '\') [TABLES]"))
                    i = start + 1
                    Continue While
                End If
                If t(i).IsName AndAlso t(i).Name.Equals("sys", StringComparison.OrdinalIgnoreCase) AndAlso i + 2 < t.Count AndAlso t(i + 1).IsS(".") AndAlso t(i + 2).Name.Equals("objects", StringComparison.OrdinalIgnoreCase) Then
                    t.RemoveRange(i, 3)
                    ' This view has only the name and type columns, unlike SQL Server's
                    ' sys.objects, which has object_id, schema_id and more. It also reports every
                    ' index as 'UQ', whereas SQL Server lists only unique constraints there and
                    ' leaves plain indexes out of sys.objects.
                    t.InsertRange(i, Tokenize("(SELECT name,CASE type WHEN 'table' THEN 'U' WHEN 'index' THEN 'UQ' ELSE type END AS type FROM sqlite_master WHERE name NOT LIKE 'sqlite%' UNION ALL SELECT 'DF__' || m.name || '__' || p.name,'D' FROM sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type='table' AND p.dflt_value IS NOT NULL) [objects]"))
                    i += 1
                    Continue While
                End If
                If t(i).IsName AndAlso t(i).Name.Equals("dbo", StringComparison.OrdinalIgnoreCase) AndAlso i + 1 < t.Count AndAlso t(i + 1).IsS(".") Then
                    If i >= 2 AndAlso t(i - 1).IsS(".") AndAlso t(i - 2).IsName Then
                        ' db.dbo.table
                        Dim db As String = t(i - 2).Name
                        If db.Equals(Cn.Database, StringComparison.OrdinalIgnoreCase) Then
                            t.RemoveRange(i - 2, 4)
                            i -= 2
                        Else
                            Cn.AttachDatabase(db)
                            t.RemoveRange(i, 2)
                            i -= DropServer(t, i - 2)
                        End If
                    Else
                        t.RemoveRange(i, 2)
                    End If
                    Continue While
                End If
                If t(i).IsS(".") AndAlso i + 1 < t.Count AndAlso t(i + 1).IsS(".") AndAlso i > 0 AndAlso t(i - 1).IsName Then
                    ' db..table
                    Dim db As String = t(i - 1).Name
                    If db.Equals(Cn.Database, StringComparison.OrdinalIgnoreCase) Then
                        t.RemoveRange(i - 1, 3)
                        i -= 1
                    Else
                        Cn.AttachDatabase(db)
                        t.RemoveAt(i)
                        i -= DropServer(t, i - 1)
                    End If
                    Continue While
                End If
                ' names such as QUOTE# or ADDIT# (SQL Server takes # in a name; SQLite wants it bracketed)
                If t(i).Kind = TK.Word AndAlso t(i).Text.IndexOf("#"c) > 0 Then t(i) = New Tok(TK.Ident, Tok.Bracket(t(i).Text))
                i += 1
            End While
        End Sub

        ''' <summary>srv.db.table (a linked server's four-part name, dbo dropped): drops "srv." before the db at k; returns how many tokens went.</summary>
        Private Shared Function DropServer(ByVal t As List(Of Tok), ByVal k As Integer) As Integer
            If k < 2 OrElse Not t(k - 1).IsS(".") OrElse Not t(k - 2).IsName Then Return 0
            t.RemoveRange(k - 2, 2)
            Return 2
        End Function

        ' ---------------------------------------------------------------- expressions

        Private Sub Rewrite(ByVal t As List(Of Tok))
            OuterApply(t)
            ForXmlPath(t)
            Dim i As Integer = 0
            While i < t.Count
                Dim k = t(i)
                If k.Kind = TK.Word Then
                    Dim nextParen As Boolean = i + 1 < t.Count AndAlso t(i + 1).IsS("(")
                    If k.Text.Equals("@@IDENTITY", StringComparison.OrdinalIgnoreCase) OrElse k.Text.Equals("SCOPE_IDENTITY", StringComparison.OrdinalIgnoreCase) Then
                        If nextParen Then t.RemoveRange(i + 1, 2)
                        t(i) = New Tok(TK.Word, "last_insert_rowid")
                        t.InsertRange(i + 1, {New Tok(TK.Sym, "("), New Tok(TK.Sym, ")")})
                    ElseIf nextParen AndAlso Renamed.ContainsKey(k.Text) Then
                        Dim sType As String = If(k.IsW("ISNULL"), IsNullType(t, i + 2), Nothing)
                        t(i) = New Tok(TK.Word, Renamed(k.Text))
                        If sType IsNot Nothing Then
                            ' ISNULL(tbl.col, x) has col's type in T-SQL, and compares as that type: CAST gives SQLite's result that affinity
                            t.InsertRange(CloseOf(t, i + 1) + 1, {New Tok(TK.Word, "AS"), New Tok(TK.Word, sType), New Tok(TK.Sym, ")")})
                            t.InsertRange(i, {New Tok(TK.Word, "CAST"), New Tok(TK.Sym, "(")})
                            i += 2
                        End If
                    ElseIf nextParen AndAlso UnitFuncs.Contains(k.Text) AndAlso i + 2 < t.Count AndAlso t(i + 2).IsName Then
                        t(i + 2) = New Tok(TK.Str, Tok.Quote(t(i + 2).Name.ToLowerInvariant))
                    ElseIf nextParen AndAlso k.IsW("CONVERT") Then
                        ' CONVERT(type[(n)], x[, style]) -> TSQL_CONVERT('type(n)', x[, style])
                        Dim e As Integer = FindTop(t, i + 2, t.Count, ",")
                        If e > 0 Then
                            Dim typ As String = String.Join("", t.Skip(i + 2).Take(e - i - 2).Select(Function(x) x.Name))
                            t.RemoveRange(i + 2, e - i - 2)
                            t.Insert(i + 2, New Tok(TK.Str, Tok.Quote(typ)))
                            t(i) = New Tok(TK.Word, "TSQL_CONVERT")
                        End If
                    ElseIf nextParen AndAlso k.IsW("CAST") Then
                        ' CAST(x AS type) -> TSQL_CONVERT('type', x)
                        Dim cl As Integer = CloseOf(t, i + 1)
                        Dim a As Integer = FindTop(t, i + 2, cl, "AS")
                        If cl > 0 AndAlso a > 0 Then
                            Dim typ As String = String.Join("", t.Skip(a + 1).Take(cl - a - 1).Select(Function(x) x.Name))
                            t.RemoveRange(a, cl - a)
                            t.Insert(i + 2, New Tok(TK.Str, Tok.Quote(typ)))
                            t.Insert(i + 3, New Tok(TK.Sym, ","))
                            t(i) = New Tok(TK.Word, "TSQL_CONVERT")
                        End If
                    End If
                End If
                i += 1
            End While
            Top(t)
            Concat(t)
        End Sub

        ''' <summary>TEXT, INTEGER or REAL for a text, whole-number or real column tbl.col of this database at t(k) (the first argument of ISNULL), else Nothing.</summary>
        Private Function IsNullType(ByVal t As List(Of Tok), ByVal k As Integer) As String
            If k + 3 >= t.Count OrElse Not t(k).IsName OrElse Not t(k + 1).IsS(".") OrElse Not t(k + 2).IsName OrElse Not t(k + 3).IsS(",") Then Return Nothing
            Dim c As ColInfo = FindCol(Cn.Columns(t(k).Name), t(k + 2).Name)
            If c Is Nothing Then Return Nothing
            If IsTextType(c.DeclType) Then Return "TEXT"
            Select Case BaseType(c.DeclType)
                Case "bit", "tinyint", "smallint", "int", "bigint" : Return "INTEGER"
                Case "float", "real", "money", "smallmoney", "decimal", "numeric" : Return "REAL"
            End Select
            Return Nothing
        End Function

        ''' <summary>SELECT [DISTINCT] TOP n ... -> SELECT ... LIMIT n, at the end of that SELECT.</summary>
        Private Sub Top(ByVal t As List(Of Tok))
            For i As Integer = t.Count - 1 To 0 Step -1
                If Not t(i).IsW("SELECT") Then Continue For
                Dim j As Integer = i + 1
                If j < t.Count AndAlso (t(j).IsW("DISTINCT") OrElse t(j).IsW("ALL")) Then j += 1
                If j >= t.Count OrElse Not t(j).IsW("TOP") Then Continue For
                Dim nTok As New List(Of Tok)
                Dim len As Integer
                If t(j + 1).IsS("(") Then
                    Dim cl As Integer = CloseOf(t, j + 1)
                    nTok.AddRange(t.Skip(j + 1).Take(cl - j))
                    len = cl - j + 1
                Else
                    nTok.Add(t(j + 1))
                    len = 2
                End If
                ' TOP n PERCENT throws here, whereas SQL Server returns that percentage of the
                ' rows.
                If j + len < t.Count AndAlso t(j + len).IsW("PERCENT") Then Throw Err("TOP ... PERCENT is not supported.")
                t.RemoveRange(j, len)
                Dim d As Integer = 0, k As Integer = j
                Dim e As Integer = t.Count
                For k = j To t.Count - 1
                    If t(k).IsS("(") Then d += 1
                    If t(k).IsS(")") Then
                        d -= 1
                        If d < 0 Then
                            e = k
                            Exit For
                        End If
                    End If
                    If d = 0 AndAlso (t(k).IsW("UNION") OrElse t(k).IsW("EXCEPT") OrElse t(k).IsW("INTERSECT")) Then
                        e = k
                        Exit For
                    End If
                Next
                t.Insert(e, New Tok(TK.Word, "LIMIT"))
                t.InsertRange(e + 1, nTok)
            Next
        End Sub

        ''' <summary>OUTER APPLY (SELECT TOP 1 * FROM tbl [a] ...) [x] -> LEFT JOIN tbl AS x ON x.rowid=(SELECT a.rowid FROM tbl a ... LIMIT 1).</summary>
        Private Sub OuterApply(ByVal t As List(Of Tok))
            For i As Integer = t.Count - 2 To 0 Step -1
                If Not (t(i).IsW("OUTER") AndAlso t(i + 1).IsW("APPLY")) Then Continue For
                If Not t(i + 2).IsS("(") Then Throw Err("OUTER APPLY needs a subquery.")
                Dim cl As Integer = CloseOf(t, i + 2)
                Dim q As List(Of Tok) = t.Skip(i + 3).Take(cl - i - 3).ToList
                ' alias after the ")"
                Dim aliasAt As Integer = cl + 1
                If aliasAt < t.Count AndAlso t(aliasAt).IsW("AS") Then aliasAt += 1
                If aliasAt >= t.Count OrElse Not t(aliasAt).IsName Then Throw Err("OUTER APPLY needs an alias.")
                Dim outerAlias As String = t(aliasAt).Name
                ' SELECT TOP 1 * FROM tbl [alias] rest
                If Not (q.Count > 5 AndAlso q(0).IsW("SELECT") AndAlso q(1).IsW("TOP") AndAlso q(2).Text = "1" AndAlso q(3).IsS("*") AndAlso q(4).IsW("FROM")) Then
                    Throw Err("Only OUTER APPLY (SELECT TOP 1 * FROM table ...) is supported.")
                End If
                Dim tbl As Tok = q(5)
                Dim k As Integer = 6
                Dim sTable As String = Tok.Bracket(tbl.Name)
                While k + 1 < q.Count AndAlso q(k).IsS(".") AndAlso q(k + 1).IsName
                    ' a table named through its database (an attached file)
                    tbl = q(k + 1)
                    sTable &= "." & Tok.Bracket(tbl.Name)
                    k += 2
                End While
                Dim innerAlias As String = tbl.Name
                If k < q.Count AndAlso q(k).IsW("AS") Then k += 1
                If k < q.Count AndAlso q(k).IsName AndAlso Not NotAlias.Contains(q(k).Text) Then
                    innerAlias = q(k).Name
                    k += 1
                End If
                Dim rest As List(Of Tok) = q.Skip(k).ToList
                Dim sql As String = "LEFT JOIN " & sTable & " AS " & Tok.Bracket(outerAlias) & " ON " & Tok.Bracket(outerAlias) & ".rowid=(SELECT " & Tok.Bracket(innerAlias) & ".rowid FROM " & sTable & " AS " & Tok.Bracket(innerAlias) & " " & Join(rest) & " LIMIT 1)"
                t.RemoveRange(i, aliasAt - i + 1)
                t.InsertRange(i, Tokenize(sql))
            Next
        End Sub

        ''' <summary>(SELECT list FROM ... FOR XML PATH('')) -> (SELECT group_concat(v,'') FROM (SELECT list AS v FROM ...)).</summary>
        Private Sub ForXmlPath(ByVal t As List(Of Tok))
            For i As Integer = t.Count - 1 To 0 Step -1
                If Not (t(i).IsW("FOR") AndAlso i + 2 < t.Count AndAlso t(i + 1).IsW("XML") AndAlso t(i + 2).IsW("PATH")) Then Continue For
                Dim cl As Integer = CloseOf(t, i + 3)
                ' enclosing "(" of the SELECT
                Dim d As Integer = 0, op As Integer = -1
                For k As Integer = i - 1 To 0 Step -1
                    If t(k).IsS(")") Then d += 1
                    If t(k).IsS("(") Then
                        If d = 0 Then
                            op = k
                            Exit For
                        End If
                        d -= 1
                    End If
                Next
                ' FOR XML PATH works here only inside a parenthesised subquery, and the values are
                ' joined as plain text. SQL Server also accepts it at the top level, wraps named
                ' columns in element tags and escapes characters such as & and < in the text.
                If op < 0 OrElse Not t(op + 1).IsW("SELECT") Then Throw Err("FOR XML PATH is only supported in a subquery.")
                Dim fr As Integer = FindTop(t, op + 2, i, "FROM")
                Dim list As List(Of Tok) = t.Skip(op + 2).Take(fr - op - 2).ToList
                Dim body As List(Of Tok) = t.Skip(fr).Take(i - fr).ToList
                t.RemoveRange(op + 1, cl - op)
                Dim nt As New List(Of Tok)
                nt.AddRange(Tokenize("SELECT group_concat(v,'') FROM (SELECT"))
                nt.AddRange(list)
                nt.AddRange(Tokenize("AS v"))
                nt.AddRange(body)
                nt.Add(New Tok(TK.Sym, ")"))
                t.InsertRange(op + 1, nt)
            Next
        End Sub

        ''' <summary>+ between strings -> ||.</summary>
        Private Sub Concat(ByVal t As List(Of Tok))
            Dim lastConcatEnd As Integer = -1
            For i As Integer = 1 To t.Count - 2
                If Not t(i).IsS("+") Then Continue For
                Dim prev = t(i - 1)
                If prev.IsS("(") OrElse prev.IsS(",") OrElse prev.IsS("=") OrElse prev.Kind = TK.Word AndAlso IsKeyword(prev.Text) Then Continue For
                ' T-SQL: a number on either side makes + arithmetic (int outranks varchar)
                Dim isStr As Boolean = (StringOperandBefore(t, i - 1) OrElse StringOperandAfter(t, i + 1)) AndAlso Not (NumericOperand(t(i - 1), True, t, i - 1) OrElse NumericOperand(t(i + 1), False, t, i + 1))
                If Not isStr AndAlso lastConcatEnd >= 0 Then
                    ' (a || b) + c : the left side is the result of a concatenation
                    Dim st As Integer = OperandStart(t, i - 1)
                    If st = lastConcatEnd + 1 Then isStr = True
                End If
                If isStr Then
                    t(i) = New Tok(TK.Sym, "||")
                    lastConcatEnd = i
                End If
            Next
        End Sub

        Private Function NumericOperand(ByVal x As Tok, ByVal before As Boolean, ByVal t As List(Of Tok), ByVal k As Integer) As Boolean
            If x.Kind = TK.Num Then Return True
            If Not x.IsName Then Return False
            If Not before Then
                If k + 1 < t.Count AndAlso t(k + 1).IsS("(") Then Return False
                While k + 2 < t.Count AndAlso t(k + 1).IsS(".") AndAlso t(k + 2).IsName
                    k += 2
                End While
                x = t(k)
            End If
            Return Cn.OtherColumnNames.Contains(x.Name) AndAlso Not Cn.TextColumnNames.Contains(x.Name)
        End Function

        Private Shared Function IsKeyword(ByVal w As String) As Boolean
            Select Case w.ToUpperInvariant
                Case "SELECT", "WHERE", "AND", "OR", "NOT", "THEN", "ELSE", "WHEN", "SET", "BY", "ON", "CASE", "RETURN", "IN", "LIKE", "IS"
                    Return True
            End Select
            Return False
        End Function

        Private Function OperandStart(ByVal t As List(Of Tok), ByVal e As Integer) As Integer
            If t(e).IsS(")") Then
                Dim o As Integer = OpenOf(t, e)
                If o > 0 AndAlso t(o - 1).Kind = TK.Word AndAlso Not IsKeyword(t(o - 1).Text) Then Return o - 1
                Return o
            End If
            Dim k As Integer = e
            While k >= 2 AndAlso t(k - 1).IsS(".") AndAlso t(k - 2).IsName
                k -= 2
            End While
            Return k
        End Function

        Private Function StringOperandBefore(ByVal t As List(Of Tok), ByVal e As Integer) As Boolean
            Dim x = t(e)
            If x.Kind = TK.Str Then Return True
            If x.IsName Then Return IsTextColumn(x.Name)
            If x.IsS(")") Then
                Dim o As Integer = OpenOf(t, e)
                If o < 0 Then Return False
                If o > 0 AndAlso t(o - 1).Kind = TK.Word Then Return IsStringCall(t, o - 1)
                Return GroupIsString(t, o, e)
            End If
            If x.IsW("END") Then Return CaseIsString(t, e)
            Return False
        End Function

        Private Function StringOperandAfter(ByVal t As List(Of Tok), ByVal s As Integer) As Boolean
            If s >= t.Count Then Return False
            Dim x = t(s)
            If x.Kind = TK.Str Then Return True
            If x.Kind = TK.Word AndAlso s + 1 < t.Count AndAlso t(s + 1).IsS("(") Then Return IsStringCall(t, s)
            If x.IsName Then
                Dim k As Integer = s
                While k + 2 < t.Count AndAlso t(k + 1).IsS(".") AndAlso t(k + 2).IsName
                    k += 2
                End While
                Return IsTextColumn(t(k).Name)
            End If
            If x.IsS("(") Then Return GroupIsString(t, s, CloseOf(t, s))
            If x.IsW("CASE") Then
                Dim d As Integer = 0
                For k As Integer = s To t.Count - 1
                    If t(k).IsW("CASE") Then d += 1
                    If t(k).IsW("END") Then
                        d -= 1
                        If d = 0 Then Return CaseIsString(t, k)
                    End If
                Next
            End If
            Return False
        End Function

        Private Function CaseIsString(ByVal t As List(Of Tok), ByVal e As Integer) As Boolean
            ' a THEN/ELSE branch that is a string literal
            For k As Integer = e - 1 To Math.Max(0, e - 60) Step -1
                If t(k).IsW("CASE") Then Exit For
                If (t(k).IsW("THEN") OrElse t(k).IsW("ELSE")) AndAlso k + 1 < t.Count AndAlso t(k + 1).Kind = TK.Str Then Return True
            Next
            Return False
        End Function

        Private Function GroupIsString(ByVal t As List(Of Tok), ByVal o As Integer, ByVal cl As Integer) As Boolean
            If cl < 0 Then Return False
            For k As Integer = o + 1 To cl - 1
                If t(k).IsS("||") Then Return True
            Next
            If o + 1 < cl Then Return StringOperandAfter(t, o + 1)
            Return False
        End Function

        Private Function IsStringCall(ByVal t As List(Of Tok), ByVal f As Integer) As Boolean
            Dim name As String = t(f).Text
            If StringFuncs.Contains(name) Then Return True
            If name.Equals("CAST", StringComparison.OrdinalIgnoreCase) AndAlso CloseOf(t, f + 1) > 1 Then Return t(CloseOf(t, f + 1) - 1).IsW("TEXT")
            If name.Equals("TSQL_CONVERT", StringComparison.OrdinalIgnoreCase) AndAlso f + 2 < t.Count AndAlso t(f + 2).Kind = TK.Str Then
                Return IsTextType(t(f + 2).StrValue)
            End If
            If name.Equals("IFNULL", StringComparison.OrdinalIgnoreCase) OrElse name.Equals("COALESCE", StringComparison.OrdinalIgnoreCase) OrElse name.Equals("NULLIF", StringComparison.OrdinalIgnoreCase) Then
                Return StringOperandAfter(t, f + 2)
            End If
            Return False
        End Function

        Private Function IsTextColumn(ByVal name As String) As Boolean
            Return Cn.TextColumnNames.Contains(name) AndAlso Not Cn.OtherColumnNames.Contains(name)
        End Function

        ''' <summary>Date literals (ISO, or 'd MMM yyyy' as style 106 writes them) compare as the stored 'yyyy-MM-dd HH:mm:ss' text.</summary>
        Private Sub NormaliseDates(ByVal t As List(Of Tok))
            For i As Integer = 0 To t.Count - 1
                Dim x = t(i)
                If x.Kind <> TK.Str OrElse x.Done Then Continue For
                Dim v As String = x.StrValue
                If Not DateLit.IsMatch(v) Then Continue For
                Dim d As DateTime
                If TryDate(v, d) Then t(i) = New Tok(TK.Str, Tok.Quote(DateText(d)))
            Next
        End Sub

        ' ---------------------------------------------------------------- DML

        ''' <summary>Converts a single literal (t(k)) to the stored form for the column type; marks it done.</summary>
        Private Sub CoerceLiteral(ByVal t As List(Of Tok), ByVal k As Integer, ByVal ci As ColInfo)
            If ci Is Nothing OrElse k >= t.Count Then Return
            Dim x = t(k)
            If x.Kind <> TK.Str AndAlso x.Kind <> TK.Num Then Return
            Dim v As Object = If(x.Kind = TK.Str, CObj(x.StrValue), CObj(x.Text))
            Dim s As Object = ToStored(v, ci.DeclType)
            Dim nt As Tok
            If TypeOf s Is String Then
                nt = New Tok(TK.Str, Tok.Quote(CStr(s)))
            ElseIf TypeOf s Is DBNull Then
                nt = New Tok(TK.Word, "NULL")
            Else
                nt = New Tok(TK.Num, Convert.ToString(s, Inv))
            End If
            nt.Done = True
            t(k) = nt
        End Sub

        Private Function SingleValue(ByVal t As List(Of Tok), ByVal s As Integer, ByVal e As Integer) As Integer
            ' index of a lone literal in t(s..e-1), allowing a leading minus sign
            If e - s = 1 Then Return s
            If e - s = 2 AndAlso t(s).IsS("-") AndAlso t(s + 1).Kind = TK.Num Then
                t(s + 1) = New Tok(TK.Num, "-" & t(s + 1).Text)
                t.RemoveAt(s)
                Return -2
            End If
            Return -1
        End Function

        Private Sub FixInsert(ByVal t As List(Of Tok))
            ' INSERT [INTO] tbl (cols) VALUES (vals)
            Dim k As Integer = 1
            If k < t.Count AndAlso Not t(k).IsW("INTO") Then t.Insert(k, New Tok(TK.Word, "INTO"))
            k += 1
            If k >= t.Count Then Return
            Dim tbl As String = t(k).Name
            If k + 1 >= t.Count OrElse Not t(k + 1).IsS("(") Then Return
            Dim cl As Integer = CloseOf(t, k + 1)
            ' SQL Server takes a table's name before a listed column and ignores it: (SyncTbl.EstNum,...)
            For j As Integer = cl - 2 To k + 3 Step -1
                If t(j).IsS(".") AndAlso t(j - 1).IsName Then
                    t.RemoveRange(j - 1, 2)
                    cl -= 2
                End If
            Next
            Dim cols As List(Of String) = SplitTop(t, k + 2, cl).Select(Function(p) p.Last.Name).ToList
            Dim v As Integer = cl + 1
            If v >= t.Count OrElse Not t(v).IsW("VALUES") Then Return
            Dim info = Cn.Columns(tbl)
            If info Is Nothing Then Return
            Dim o As Integer = v + 1
            While o < t.Count AndAlso t(o).IsS("(")
                Dim vc As Integer = CloseOf(t, o)
                Dim idx As Integer = 0
                Dim s As Integer = o + 1
                Dim d As Integer = 0
                Dim p As Integer = s
                While p <= vc
                    If p < vc AndAlso t(p).IsS("(") Then d += 1
                    If p < vc AndAlso t(p).IsS(")") Then d -= 1
                    If p = vc OrElse (d = 0 AndAlso t(p).IsS(",")) Then
                        Dim sv As Integer = SingleValue(t, s, p)
                        If sv = -2 Then
                            vc -= 1
                            p -= 1
                            sv = s
                        End If
                        If sv >= 0 AndAlso idx < cols.Count Then CoerceLiteral(t, sv, FindCol(info, cols(idx)))
                        idx += 1
                        s = p + 1
                    End If
                    p += 1
                End While
                o = vc + 1
                If o < t.Count AndAlso t(o).IsS(",") Then o += 1
            End While
        End Sub

        Private Shared Function FindCol(ByVal info As List(Of ColInfo), ByVal name As String) As ColInfo
            If info Is Nothing Then Return Nothing
            Return info.FirstOrDefault(Function(c) c.Name.Equals(name, StringComparison.OrdinalIgnoreCase))
        End Function

        Private Sub FixUpdate(ByVal t As List(Of Tok))
            ' UPDATE tbl SET a=v,... [FROM list] [WHERE ...]
            If t.Count < 4 Then Return
            Dim nName As Integer
            ' the target, also named through its database (db.table)
            Dim tbl As String = DottedName(t, 1, nName)
            Dim sTarget As String = Join(t.Skip(1).Take(nName))
            Dim iSet As Integer = 1 + nName
            If iSet >= t.Count OrElse Not t(iSet).IsW("SET") Then Return
            Dim iFrom As Integer = FindTop(t, iSet + 1, t.Count, "FROM")
            Dim iWhere As Integer = FindTop(t, iSet + 1, t.Count, "WHERE")
            Dim setEnd As Integer = If(iFrom > 0, iFrom, If(iWhere > 0, iWhere, t.Count))
            Dim info = Cn.Columns(tbl)

            ' T-SQL repeats the target table in FROM; SQLite may not
            If iFrom > 0 Then
                Dim fromEnd As Integer = If(iWhere > 0, iWhere, t.Count)
                Dim items = SplitTop(t, iFrom + 1, fromEnd)
                Dim keep As New List(Of List(Of Tok))
                Dim aliasOfTarget As String = Nothing
                Dim nHead As Integer, a As Integer
                If items.Count = 1 AndAlso DottedName(items(0), 0, nHead).Equals(tbl, StringComparison.OrdinalIgnoreCase) AndAlso items(0).Any(Function(x) x.IsW("JOIN")) Then
                    ' FROM tbl [x] JOIN ...: SQLite joins a copy of the target there, so the copy is tied to the row updated by its rowid
                    a = nHead
                    If a < items(0).Count AndAlso items(0)(a).IsW("AS") Then a += 1
                    Dim x As String = "[__target]"
                    If a < items(0).Count AndAlso items(0)(a).IsName AndAlso Not NotAlias.Contains(items(0)(a).Text) Then
                        x = Tok.Bracket(items(0)(a).Name)
                    Else
                        ' no alias: the target's name in the joins means the copy
                        a -= 1
                        For q As Integer = iFrom + 2 + a To fromEnd - 2
                            If t(q).IsName AndAlso t(q).Name.Equals(tbl, StringComparison.OrdinalIgnoreCase) AndAlso t(q + 1).IsS(".") AndAlso Not t(q - 1).IsS(".") Then t(q) = New Tok(TK.Ident, x)
                        Next
                    End If
                    t.RemoveRange(iFrom + 1, a + 1)
                    t.InsertRange(iFrom + 1, Tokenize("(SELECT rowid AS [__rowid],* FROM " & sTarget & ") AS " & x))
                    iWhere = FindTop(t, iFrom + 1, t.Count, "WHERE")
                    If iWhere < 0 Then
                        t.AddRange(Tokenize("WHERE " & sTarget & ".rowid=" & x & ".[__rowid]"))
                    Else
                        t.InsertRange(iWhere + 1, Tokenize(sTarget & ".rowid=" & x & ".[__rowid] AND ("))
                        t.Add(New Tok(TK.Sym, ")"))
                    End If
                    items.Clear()
                End If
                For Each it In items
                    If it.Count >= 1 AndAlso it(0).IsName AndAlso it(0).Name.Equals(tbl, StringComparison.OrdinalIgnoreCase) AndAlso Not it.Any(Function(x) x.IsW("JOIN")) Then
                        aliasOfTarget = If(it.Count >= 2, it.Last.Name, tbl)
                    Else
                        keep.Add(it)
                    End If
                Next
                If aliasOfTarget IsNot Nothing Then
                    Dim nt As New List(Of Tok)
                    For Each it In keep
                        If nt.Count > 0 Then nt.Add(New Tok(TK.Sym, ","))
                        nt.AddRange(it)
                    Next
                    t.RemoveRange(iFrom + 1, fromEnd - iFrom - 1)
                    t.InsertRange(iFrom + 1, nt)
                    If keep.Count = 0 Then t.RemoveAt(iFrom)
                    If Not aliasOfTarget.Equals(tbl, StringComparison.OrdinalIgnoreCase) Then
                        For q As Integer = 0 To t.Count - 2
                            If t(q).IsName AndAlso t(q).Name.Equals(aliasOfTarget, StringComparison.OrdinalIgnoreCase) AndAlso t(q + 1).IsS(".") Then t(q) = New Tok(TK.Ident, Tok.Bracket(tbl))
                        Next
                    End If
                End If
            End If

            ' SET items: drop qualifiers on the left, coerce single literals
            iFrom = FindTop(t, iSet + 1, t.Count, "FROM")
            iWhere = FindTop(t, iSet + 1, t.Count, "WHERE")
            setEnd = If(iFrom > 0, iFrom, If(iWhere > 0, iWhere, t.Count))
            Dim s As Integer = iSet + 1
            Dim p As Integer = s
            Dim d As Integer = 0
            While p <= setEnd
                If p < setEnd AndAlso t(p).IsS("(") Then d += 1
                If p < setEnd AndAlso t(p).IsS(")") Then d -= 1
                If p = setEnd OrElse (d = 0 AndAlso t(p).IsS(",")) Then
                    If p - s >= 3 AndAlso t(s + 1).IsS(".") AndAlso t(s + 3).IsS("=") Then
                        t.RemoveRange(s, 2)
                        p -= 2
                        setEnd -= 2
                    End If
                    If p - s >= 3 AndAlso t(s + 1).IsS("=") Then
                        Dim sv As Integer = SingleValue(t, s + 2, p)
                        If sv = -2 Then
                            p -= 1
                            setEnd -= 1
                            sv = s + 2
                        End If
                        If sv >= 0 Then CoerceLiteral(t, sv, FindCol(info, t(s).Name))
                    End If
                    s = p + 1
                End If
                p += 1
            End While
        End Sub

        ''' <summary>The dotted name (db.table) at l(k), and the number of tokens it takes.</summary>
        Private Shared Function DottedName(ByVal l As List(Of Tok), ByVal k As Integer, ByRef n As Integer) As String
            n = 0
            If k >= l.Count OrElse Not l(k).IsName Then Return ""
            Dim s As String = l(k).Name
            n = 1
            While k + n + 1 < l.Count AndAlso l(k + n).IsS(".") AndAlso l(k + n + 1).IsName
                s &= "." & l(k + n + 1).Name
                n += 2
            End While
            Return s
        End Function

        ''' <summary>WITH x AS (SELECT list FROM tbl [a] ...) DELETE [FROM] x [WHERE c] -> DELETE FROM tbl WHERE rowid IN (SELECT rowids of x [WHERE c]).</summary>
        Private Sub FixCteDelete(ByVal t As List(Of Tok))
            If t.Count < 8 OrElse Not t(2).IsW("AS") OrElse Not t(3).IsS("(") OrElse Not t(4).IsW("SELECT") Then Return
            Dim cl As Integer = CloseOf(t, 3)
            Dim k As Integer = cl + 1
            If cl < 0 OrElse k >= t.Count OrElse Not t(k).IsW("DELETE") Then Return
            k += 1
            If k < t.Count AndAlso t(k).IsW("FROM") Then k += 1
            If k >= t.Count OrElse Not t(k).Name.Equals(t(1).Name, StringComparison.OrdinalIgnoreCase) Then Return
            Dim fr As Integer = FindTop(t, 5, cl, "FROM")
            Dim n As Integer
            If fr < 0 OrElse DottedName(t, fr + 1, n) = "" Then Return
            Dim sTable As String = Join(t.Skip(fr + 1).Take(n))
            Dim sRef As String = t(fr + n).Name
            Dim a As Integer = fr + 1 + n
            If a < cl AndAlso t(a).IsW("AS") Then a += 1
            If a < cl AndAlso t(a).IsName AndAlso Not NotAlias.Contains(t(a).Text) Then sRef = t(a).Name
            Dim sql As String = "DELETE FROM " & sTable & " WHERE rowid IN (SELECT [__rowid] FROM (SELECT " & Tok.Bracket(sRef) & ".rowid AS [__rowid]," & Join(t.Skip(5).Take(cl - 5)) & ") AS " & Tok.Bracket(t(1).Name) & " " & Join(t.Skip(k + 1)) & ")"
            t.Clear()
            t.AddRange(Tokenize(sql))
        End Sub

        Private Sub FixDelete(ByVal t As List(Of Tok))
            ' DELETE tbl WHERE ... (FROM is optional in T-SQL)
            If t.Count >= 2 AndAlso t(1).IsName AndAlso Not t(1).IsW("FROM") AndAlso (t.Count = 2 OrElse t(2).IsW("WHERE")) Then t.Insert(1, New Tok(TK.Word, "FROM"))
            ' DELETE alias FROM tbl alias JOIN ... WHERE ... -> DELETE FROM tbl WHERE rowid IN (SELECT alias.rowid FROM ...)
            If t.Count >= 4 AndAlso t(1).IsName AndAlso Not t(1).IsW("FROM") AndAlso t(2).IsW("FROM") Then
                Dim a As String = t(1).Name
                Dim tbl As String = t(3).Name
                If t.Count > 4 AndAlso t(4).IsName AndAlso t(4).Name.Equals(a, StringComparison.OrdinalIgnoreCase) Then tbl = t(3).Name
                Dim rest As String = Join(t.Skip(3))
                t.Clear()
                t.AddRange(Tokenize("DELETE FROM " & Tok.Bracket(tbl) & " WHERE rowid IN (SELECT " & Tok.Bracket(a) & ".rowid FROM " & rest & ")"))
            ElseIf t.Count >= 5 AndAlso t(1).IsW("FROM") Then
                ' DELETE FROM tbl FROM tbl JOIN ...
                Dim f2 As Integer = FindTop(t, 3, t.Count, "FROM")
                If f2 > 0 Then
                    Dim tbl As String = t(2).Name
                    Dim rest As String = Join(t.Skip(f2 + 1))
                    t.Clear()
                    t.AddRange(Tokenize("DELETE FROM " & Tok.Bracket(tbl) & " WHERE rowid IN (SELECT " & Tok.Bracket(tbl) & ".rowid FROM " & rest & ")"))
                End If
            End If
        End Sub

        Private Function SelectInto(ByVal t As List(Of Tok), ByVal iInto As Integer) As Integer
            Dim newTable As String = t(iInto + 1).Name
            t.RemoveRange(iInto, 2)
            NormaliseDates(t)
            Dim sel As String = Join(t)
            If Cn.Columns(newTable) IsNot Nothing Then Throw Err("There is already an object named '" & newTable & "' in the database.")
            Dim defs As New List(Of String)
            ' SQL Server carries NOT NULL from a source column, unless its table is on the nullable side of an outer join
            Dim outer As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Dim n As Integer
            For j As Integer = 1 To t.Count - 2
                If t(j).IsW("JOIN") AndAlso (t(j - 1).IsW("LEFT") OrElse (j >= 2 AndAlso t(j - 1).IsW("OUTER") AndAlso t(j - 2).IsW("LEFT"))) AndAlso DottedName(t, j + 1, n) <> "" Then outer.Add(t(j + n).Name)
            Next
            Dim allNull As Boolean = t.Any(Function(x) x.IsW("RIGHT") OrElse x.IsW("FULL"))
            Using cmd As New SqliteCommand(sel, Cn.Sqlite)
                Using r = cmd.ExecuteReader(CommandBehavior.SchemaOnly)
                    Dim st As DataTable = r.GetSchemaTable()
                    For i As Integer = 0 To r.FieldCount - 1
                        Dim ci As New ColInfo With {.Name = r.GetName(i), .DeclType = If(r.GetDataTypeName(i), "")}
                        If ci.DeclType.Equals("INTEGER", StringComparison.OrdinalIgnoreCase) Then ci.DeclType = "int"
                        ci.NotNull = Not allNull AndAlso False.Equals(st.Rows(i)("AllowDBNull")) AndAlso Not outer.Contains(Convert.ToString(st.Rows(i)("BaseTableName")))
                        defs.Add(ColumnSql(ci, False))
                    Next
                End Using
            End Using
            Cn.RunSql("CREATE TABLE " & Tok.Bracket(newTable) & " (" & String.Join(",", defs) & ")")
            Cn.SchemaChanged()
            Return Cn.RunSql("INSERT INTO " & Tok.Bracket(newTable) & " " & sel)
        End Function

        Private Function Truncate(ByVal t As List(Of Tok)) As Integer
            ' the table, also named through its database (db.table): its rows and its numbering in that database
            Dim n As Integer
            Dim tbl As String = DottedName(t, 2, n)
            Dim sName As String = t(1 + n).Name
            If Cn.Columns(tbl) Is Nothing Then Throw Err("Cannot find the object """ & sName & """ because it does not exist or you do not have permissions.")
            Cn.RunSql("DELETE FROM " & Join(t.Skip(2).Take(n)))
            If Cn.Columns(tbl.Substring(0, tbl.Length - sName.Length) & "sqlite_sequence") IsNot Nothing Then
                Using cmd As New SqliteCommand("DELETE FROM " & Join(t.Skip(2).Take(n - 1)) & "sqlite_sequence WHERE name=@n", Cn.Sqlite)
                    cmd.Parameters.AddWithValue("@n", sName)
                    cmd.ExecuteNonQuery()
                End Using
            End If
            Return -1
        End Function

        ' ---------------------------------------------------------------- DDL

        ''' <summary>Parses one SQL Server column definition; a trailing table constraint is returned in tail.</summary>
        Private Function ParseColumn(ByVal p As List(Of Tok), ByRef tail As List(Of Tok)) As ColInfo
            Dim c As New ColInfo With {.Name = p(0).Name}
            Dim k As Integer = 1
            ' type
            If k < p.Count AndAlso p(k).IsName AndAlso Not p(k).IsW("IDENTITY") AndAlso Not p(k).IsW("NOT") AndAlso Not p(k).IsW("NULL") AndAlso Not p(k).IsW("DEFAULT") AndAlso Not p(k).IsW("CONSTRAINT") Then
                c.DeclType = p(k).Name.ToLowerInvariant
                k += 1
                If k < p.Count AndAlso p(k).IsS("(") Then
                    Dim cl As Integer = CloseOf(p, k)
                    c.DeclType &= "(" & String.Join(",", p.Skip(k + 1).Take(cl - k - 1).Where(Function(x) Not x.IsS(",")).Select(Function(x) If(x.IsW("max"), "-1", x.Text))) & ")"
                    k = cl + 1
                End If
            Else
                c.DeclType = ""
            End If
            If c.DeclType = "integer" Then c.DeclType = "int"
            While k < p.Count
                If p(k).IsW("IDENTITY") Then
                    c.IsIdentity = True
                    k += 1
                    ' The seed and increment in IDENTITY(seed, increment) are skipped, so
                    ' numbering follows SQLite's rowid rules; SQL Server starts at the seed and
                    ' steps by the increment.
                    If k < p.Count AndAlso p(k).IsS("(") Then k = CloseOf(p, k) + 1
                ElseIf p(k).IsW("NOT") AndAlso k + 1 < p.Count AndAlso p(k + 1).IsW("NULL") Then
                    c.NotNull = True
                    k += 2
                ElseIf p(k).IsW("NULL") Then
                    c.NotNull = False
                    k += 1
                ElseIf p(k).IsW("DEFAULT") Then
                    k += 1
                    If p(k).IsS("(") Then
                        Dim cl As Integer = CloseOf(p, k)
                        Dim inner As List(Of Tok) = p.Skip(k).Take(cl - k + 1).ToList
                        Rewrite(inner)
                        c.Dflt = Join(inner)
                        k = cl + 1
                    Else
                        If p(k).IsS("-") Then
                            c.Dflt = "-" & p(k + 1).Text
                            k += 2
                        Else
                            c.Dflt = p(k).Text
                            k += 1
                        End If
                    End If
                ElseIf p(k).IsW("CONSTRAINT") AndAlso k + 2 < p.Count AndAlso p(k + 2).IsW("DEFAULT") Then
                    k += 2
                ElseIf p(k).IsW("CONSTRAINT") OrElse p(k).IsW("PRIMARY") OrElse p(k).IsW("UNIQUE") Then
                    tail = p.Skip(k).ToList
                    Exit While
                ElseIf p(k).IsW("COLLATE") Then
                    k += 2
                Else
                    k += 1
                End If
            End While
            If c.IsIdentity Then
                c.DeclType = "INTEGER"
                c.NotNull = True
                c.Pk = 1
            End If
            Return c
        End Function

        ''' <summary>Columns of a PRIMARY KEY / UNIQUE constraint: ... (a [ASC], b) ...</summary>
        Private Shared Function ConstraintColumns(ByVal p As List(Of Tok)) As List(Of String)
            Dim o As Integer = p.FindIndex(Function(x) x.IsS("("))
            If o < 0 Then Return New List(Of String)
            Dim cl As Integer = CloseOf(p, o)
            Return SplitTop(p, o + 1, cl).Select(Function(x) x(0).Name).ToList
        End Function

        Private Function CreateTable(ByVal t As List(Of Tok)) As Integer
            Dim k As Integer = t.FindIndex(Function(x) x.IsW("TABLE"))
            Dim tbl As String = t(k + 1).Name
            Dim o As Integer = k + 2
            Dim cl As Integer = CloseOf(t, o)
            Dim cols As New List(Of ColInfo)
            Dim pk As New List(Of String)
            Dim uniques As New List(Of List(Of String))
            For Each part In SplitTop(t, o + 1, cl)
                If part.Count = 0 Then Continue For
                Dim cons As List(Of Tok) = Nothing
                If part(0).IsW("CONSTRAINT") OrElse part(0).IsW("PRIMARY") OrElse part(0).IsW("UNIQUE") Then
                    cons = part
                Else
                    cols.Add(ParseColumn(part, cons))
                End If
                If cons IsNot Nothing Then
                    If cons.Any(Function(x) x.IsW("PRIMARY")) Then
                        pk = ConstraintColumns(cons)
                    ElseIf cons.Any(Function(x) x.IsW("UNIQUE")) Then
                        uniques.Add(ConstraintColumns(cons))
                    End If
                End If
            Next
            For Each c In cols
                If pk.Any(Function(nm) nm.Equals(c.Name, StringComparison.OrdinalIgnoreCase)) Then c.Pk = 1
            Next
            Cn.RunSql(TableSql(tbl, cols))
            Cn.SchemaChanged()
            Dim n As Integer = 0
            For Each u In uniques
                n += 1
                Cn.RunSql("CREATE UNIQUE INDEX " & Tok.Bracket(tbl & "_UQ" & n) & " ON " & Tok.Bracket(tbl) & " (" & String.Join(",", u.Select(Function(x) Tok.Bracket(x))) & ")")
            Next
            Return -1
        End Function

        Private Shared Function TableSql(ByVal tbl As String, ByVal cols As List(Of ColInfo)) As String
            Dim defs As New List(Of String)
            Dim ident As Boolean = cols.Any(Function(x) x.IsIdentity)
            Dim pks = cols.Where(Function(x) x.Pk > 0 AndAlso Not x.IsIdentity).ToList
            For Each c In cols
                If ident AndAlso c.Pk > 0 AndAlso Not c.IsIdentity Then c.Pk = 0
                defs.Add(ColumnSql(c, False))
            Next
            If Not ident AndAlso pks.Count > 0 Then defs.Add("PRIMARY KEY (" & String.Join(",", pks.Select(Function(x) Tok.Bracket(x.Name))) & ")")
            Return "CREATE TABLE " & Tok.Bracket(tbl) & " (" & String.Join(", ", defs) & ")"
        End Function

        ''' <summary>Index names are per table in SQL Server, per database in SQLite: stored as table_name.</summary>
        Private Shared Function IndexName(ByVal tbl As String, ByVal name As String) As String
            Return tbl & "_" & name
        End Function

        Private Function CreateIndex(ByVal t As List(Of Tok)) As Integer
            Dim unique As Boolean = t.Take(4).Any(Function(x) x.IsW("UNIQUE"))
            Dim k As Integer = t.FindIndex(Function(x) x.IsW("INDEX"))
            Dim name As String = t(k + 1).Name
            Dim tbl As String = t(k + 3).Name
            Dim o As Integer = k + 4
            Dim cl As Integer = CloseOf(t, o)
            Dim cols = SplitTop(t, o + 1, cl).Select(Function(x) Tok.Bracket(x(0).Name) & If(x.Count > 1 AndAlso x(1).IsW("DESC"), " DESC", ""))
            Cn.RunSql("CREATE " & If(unique, "UNIQUE ", "") & "INDEX " & Tok.Bracket(IndexName(tbl, name)) & " ON " & Tok.Bracket(tbl) & " (" & String.Join(",", cols) & ")")
            Return -1
        End Function

        Private Function DropIndex(ByVal t As List(Of Tok)) As Integer
            ' DROP INDEX name ON tbl | DROP INDEX tbl.name
            Dim name As String, tbl As String
            If t.Count >= 5 AndAlso t(3).IsW("ON") Then
                name = t(2).Name
                tbl = t(4).Name
            ElseIf t.Count >= 5 AndAlso t(3).IsS(".") Then
                tbl = t(2).Name
                name = t(4).Name
            Else
                Cn.RunSql("DROP INDEX " & Tok.Bracket(t(2).Name))
                Return -1
            End If
            If Cn.IndexExists(IndexName(tbl, name)) Then
                Cn.RunSql("DROP INDEX " & Tok.Bracket(IndexName(tbl, name)))
            ElseIf Cn.IndexExists(name) Then
                Cn.RunSql("DROP INDEX " & Tok.Bracket(name))
            Else
                Throw Err("Cannot drop the index '" & tbl & "." & name & "', because it does not exist or you do not have permission.")
            End If
            Return -1
        End Function

        Private Function AlterTable(ByVal t As List(Of Tok)) As Integer
            If t.Count < 5 OrElse Not t(1).IsW("TABLE") Then Throw Err("Incorrect syntax near 'ALTER'.")
            Dim tbl As String = t(2).Name
            Dim info = Cn.Columns(tbl)
            If info Is Nothing Then Throw Err("Cannot find the object """ & tbl & """ because it does not exist or you do not have permissions.")
            Dim verb As Tok = t(3)
            Try
                If verb.IsW("ADD") Then
                    If t(4).IsW("CONSTRAINT") Then
                        Dim cname As String = t(5).Name
                        Dim rest As List(Of Tok) = t.Skip(6).ToList
                        Return AddConstraint(tbl, info, cname, rest)
                    ElseIf t(4).IsW("PRIMARY") OrElse t(4).IsW("UNIQUE") Then
                        Return AddConstraint(tbl, info, "", t.Skip(4).ToList)
                    End If
                    Dim added As New List(Of ColInfo)
                    For Each part In SplitTop(t, 4, t.Count)
                        Dim tail As List(Of Tok) = Nothing
                        Dim c = ParseColumn(part, tail)
                        If FindCol(info, c.Name) IsNot Nothing Then Throw Err("Column names in each table must be unique. Column name '" & c.Name & "' in table '" & tbl & "' is specified more than once.")
                        added.Add(c)
                    Next
                    If added.Any(Function(x) x.IsIdentity OrElse (x.NotNull AndAlso x.Dflt Is Nothing)) Then
                        Dim cols = info.ToList
                        cols.AddRange(added)
                        Rebuild(tbl, cols)
                    Else
                        For Each c In added
                            Cn.RunSql("ALTER TABLE " & Tok.Bracket(tbl) & " ADD COLUMN " & ColumnSql(c, False))
                        Next
                    End If
                ElseIf verb.IsW("ALTER") AndAlso t(4).IsW("COLUMN") Then
                    Dim tail As List(Of Tok) = Nothing
                    Dim nc = ParseColumn(t.Skip(5).ToList, tail)
                    Dim old = FindCol(info, nc.Name)
                    If old Is Nothing Then Throw Err("Cannot find the column '" & nc.Name & "' in table '" & tbl & "'.")
                    Dim cols = info.Select(Function(x) If(x Is old, New ColInfo With {.Name = old.Name, .DeclType = nc.DeclType, .NotNull = nc.NotNull, .Dflt = old.Dflt, .Pk = old.Pk, .IsIdentity = old.IsIdentity}, x)).ToList
                    Rebuild(tbl, cols)
                ElseIf verb.IsW("DROP") AndAlso t(4).IsW("COLUMN") Then
                    For Each part In SplitTop(t, 5, t.Count)
                        If FindCol(info, part(0).Name) Is Nothing Then Throw Err("ALTER TABLE DROP COLUMN failed because column '" & part(0).Name & "' does not exist in table '" & tbl & "'.")
                        Cn.RunSql("ALTER TABLE " & Tok.Bracket(tbl) & " DROP COLUMN " & Tok.Bracket(part(0).Name))
                    Next
                ElseIf verb.IsW("DROP") AndAlso t(4).IsW("CONSTRAINT") Then
                    Dim cname As String = t(5).Name
                    If Cn.IndexExists(IndexName(tbl, cname)) Then
                        Cn.RunSql("DROP INDEX " & Tok.Bracket(IndexName(tbl, cname)))
                    ElseIf Cn.IndexExists(cname) Then
                        Cn.RunSql("DROP INDEX " & Tok.Bracket(cname))
                    Else
                        Dim col As ColInfo = DefaultConstraintColumn(tbl, info, cname)
                        If col Is Nothing Then Throw Err("'" & cname & "' is not a constraint." & vbCrLf & "Could not drop constraint. See previous errors.")
                        col.Dflt = Nothing
                        Rebuild(tbl, info)
                    End If
                Else
                    Throw Err("Incorrect syntax near '" & verb.Text & "'.")
                End If
            Finally
                Cn.SchemaChanged()
            End Try
            Return -1
        End Function

        ''' <summary>The column a default constraint belongs to: DF_table_col, DF__table__col... or a name sys.objects reported.</summary>
        Private Function DefaultConstraintColumn(ByVal tbl As String, ByVal info As List(Of ColInfo), ByVal cname As String) As ColInfo
            Dim rest As String = Nothing
            For Each pre In {"DF__" & tbl & "__", "DF_" & tbl & "_"}
                If cname.StartsWith(pre, StringComparison.OrdinalIgnoreCase) Then
                    rest = cname.Substring(pre.Length)
                    Exit For
                End If
            Next
            If rest Is Nothing OrElse rest = "" Then Return Nothing
            Dim exact = info.FirstOrDefault(Function(x) x.Name.Equals(rest, StringComparison.OrdinalIgnoreCase) AndAlso x.Dflt IsNot Nothing)
            If exact IsNot Nothing Then Return exact
            ' SQL Server shortens the column part of generated names and adds a suffix
            Dim stem As String = rest.Split({"__"}, StringSplitOptions.None)(0)
            Return info.FirstOrDefault(Function(x) x.Dflt IsNot Nothing AndAlso x.Name.StartsWith(stem, StringComparison.OrdinalIgnoreCase))
        End Function

        Private Function AddConstraint(ByVal tbl As String, ByVal info As List(Of ColInfo), ByVal cname As String, ByVal rest As List(Of Tok)) As Integer
            If rest(0).IsW("DEFAULT") Then
                ' DEFAULT (x) FOR col
                Dim f As Integer = rest.FindIndex(Function(x) x.IsW("FOR"))
                Dim expr As List(Of Tok) = rest.Skip(1).Take(f - 1).ToList
                Rewrite(expr)
                Dim col = FindCol(info, rest(f + 1).Name)
                If col Is Nothing Then Throw Err("Invalid column name '" & rest(f + 1).Name & "'.")
                If col.Dflt IsNot Nothing AndAlso cname <> "" Then Throw Err("Column already has a DEFAULT bound to it." & vbCrLf & "Could not create constraint or index. See previous errors.")
                col.Dflt = Join(expr)
                Rebuild(tbl, info)
            ElseIf rest(0).IsW("UNIQUE") Then
                Dim cols = ConstraintColumns(rest)
                If cname = "" Then cname = "UQ_" & String.Join("_", cols)
                Cn.RunSql("CREATE UNIQUE INDEX " & Tok.Bracket(IndexName(tbl, cname)) & " ON " & Tok.Bracket(tbl) & " (" & String.Join(",", cols.Select(Function(x) Tok.Bracket(x))) & ")")
            ElseIf rest(0).IsW("PRIMARY") Then
                Dim cols = ConstraintColumns(rest)
                If info.Any(Function(x) x.Pk > 0) Then
                    Dim same As Boolean = cols.Count = info.Where(Function(x) x.Pk > 0).Count AndAlso cols.All(Function(n) info.Any(Function(x) x.Pk > 0 AndAlso x.Name.Equals(n, StringComparison.OrdinalIgnoreCase)))
                    If same AndAlso info.Any(Function(x) x.IsIdentity) Then Return -1
                    Throw Err("Table '" & tbl & "' already has a primary key defined on it.")
                End If
                For Each c In info
                    If cols.Any(Function(n) n.Equals(c.Name, StringComparison.OrdinalIgnoreCase)) Then c.Pk = 1
                Next
                Rebuild(tbl, info)
            Else
                Throw Err("Incorrect syntax near '" & rest(0).Text & "'.")
            End If
            Return -1
        End Function

        ''' <summary>Re-creates a table with new column definitions, keeping its rows and indexes (SQLite alters little in place).</summary>
        Private Sub Rebuild(ByVal tbl As String, ByVal cols As List(Of ColInfo))
            Dim old = Cn.Columns(tbl)
            Dim indexSql As New List(Of String)
            Using cmd As New SqliteCommand("SELECT sql FROM sqlite_master WHERE type='index' AND tbl_name=@t AND sql IS NOT NULL", Cn.Sqlite)
                cmd.Parameters.AddWithValue("@t", tbl)
                Using r = cmd.ExecuteReader
                    While r.Read
                        indexSql.Add(r.GetString(0))
                    End While
                End Using
            End Using
            Dim common = cols.Where(Function(c) old.Any(Function(o) o.Name.Equals(c.Name, StringComparison.OrdinalIgnoreCase))).Select(Function(c) Tok.Bracket(c.Name)).ToList
            Dim tmp As String = "__rebuild_" & tbl
            Using tr = Cn.Sqlite.BeginTransaction
                Cn.RunSql(TableSql(tmp, cols))
                Cn.RunSql("INSERT INTO " & Tok.Bracket(tmp) & " (" & String.Join(",", common) & ") SELECT " & String.Join(",", common) & " FROM " & Tok.Bracket(tbl))
                Cn.RunSql("DROP TABLE " & Tok.Bracket(tbl))
                Cn.RunSql("ALTER TABLE " & Tok.Bracket(tmp) & " RENAME TO " & Tok.Bracket(tbl))
                For Each s In indexSql
                    Cn.RunSql(s)
                Next
                tr.Commit()
            End Using
            Cn.SchemaChanged()
        End Sub

        Private Function SpRename(ByVal t As List(Of Tok)) As Integer
            Dim args = SplitTop(t, 1, t.Count).Select(Function(x) If(x(0).Kind = TK.Str, x(0).StrValue, x(0).Name)).ToList
            If args.Count < 2 Then Throw Err("Procedure or function 'sp_rename' expects parameter '@newname', which was not supplied.")
            Dim kind As String = If(args.Count > 2, args(2).ToUpperInvariant, "")
            Dim parts = args(0).Split("."c).Select(Function(x) x.Trim("["c, "]"c)).ToList
            If parts.Count >= 2 AndAlso parts(0).Equals("dbo", StringComparison.OrdinalIgnoreCase) Then parts.RemoveAt(0)
            If kind = "COLUMN" OrElse parts.Count = 2 Then
                Dim info = Cn.Columns(parts(0))
                If info Is Nothing OrElse FindCol(info, parts(1)) Is Nothing Then Throw Err("Either the parameter @objname is ambiguous or the claimed @objtype (COLUMN) is wrong.")
                Cn.RunSql("ALTER TABLE " & Tok.Bracket(parts(0)) & " RENAME COLUMN " & Tok.Bracket(parts(1)) & " TO " & Tok.Bracket(args(1)))
            Else
                ' Any objtype other than COLUMN, and any one-part name, is renamed as a table
                ' here; SQL Server's sp_rename also renames indexes when the objtype is INDEX.
                Cn.RunSql("ALTER TABLE " & Tok.Bracket(parts(0)) & " RENAME TO " & Tok.Bracket(args(1)))
            End If
            Cn.SchemaChanged()
            Return -1
        End Function

        Private Function DiskFile(ByVal t As List(Of Tok)) As String
            Dim k As Integer = t.FindIndex(Function(x) x.IsW("DISK"))
            If k < 0 OrElse k + 2 >= t.Count OrElse t(k + 2).Kind <> TK.Str Then Throw Err("Incorrect syntax: DISK='file' expected.")
            Return t(k + 2).StrValue
        End Function

        Private Function Backup(ByVal t As List(Of Tok)) As Integer
            ' BACKUP DATABASE db TO DISK='file' : a copy of the database file
            Dim db As String = t(2).Name
            Dim sFile As String = DiskFile(t)
            ' An existing file makes BACKUP fail here, whereas SQL Server by default adds a new
            ' backup set to an existing media file.
            If File.Exists(sFile) Then Throw Err("BACKUP DATABASE: the file '" & sFile & "' already exists.")
            Dim schemaName As String = "main"
            If Not db.Equals(Cn.Database, StringComparison.OrdinalIgnoreCase) Then
                Cn.AttachDatabase(db)
                schemaName = db
            End If
            ' The backup written here is a plain SQLite database file rather than SQL Server
            ' backup media, so RESTORE below accepts only files that start with the SQLite header,
            ' and backups made by SQL Server are refused.
            Using cmd As New SqliteCommand("VACUUM " & Tok.Bracket(schemaName) & " INTO @f", Cn.Sqlite)
                cmd.Parameters.AddWithValue("@f", sFile)
                cmd.ExecuteNonQuery()
            End Using
            Return -1
        End Function

        Private Function Restore(ByVal t As List(Of Tok)) As Integer
            ' RESTORE DATABASE db FROM DISK='file' [WITH REPLACE] : the backup file copied over the database file
            Dim db As String = t(2).Name
            Dim sFile As String = DiskFile(t)
            If Not File.Exists(sFile) Then Throw Err("Cannot open backup device '" & sFile & "'. Operating system error 2(The system cannot find the file specified.).")
            Dim head(15) As Byte
            Using fs As New FileStream(sFile, FileMode.Open, FileAccess.Read)
                fs.Read(head, 0, 16)
            End Using
            If Text.Encoding.ASCII.GetString(head, 0, 15) <> "SQLite format 3" Then Throw Err("The media family on device '" & sFile & "' is incorrectly formed. SQL Server cannot process this media family.")
            Dim target As String = Cn.FileFor(db)
            If db.Equals(Cn.Database, StringComparison.OrdinalIgnoreCase) Then Throw Err("Exclusive access could not be obtained because the database is in use.")
            If IO.File.Exists(target) AndAlso Not t.Any(Function(x) x.IsW("REPLACE")) Then Throw Err("The backup set holds a backup of a database other than the existing '" & db & "' database.")
            Mono.Data.Sqlite.SqliteConnection.ClearAllPools()
            IO.File.Copy(sFile, target, True)
            Return -1
        End Function

    End Class

End Namespace
