' Replaces: part of System.Data.OleDb (SQL Server through OLE DB), which Mono does not implement.
' Working replacement: the T-SQL text the program sends is split into tokens here, so that
' TSqlTranslator can rewrite it for SQLite (Mono.Data.Sqlite over libsqlite3).
Imports System.Collections.Generic
Imports System.Text

Namespace Global.System.Data.OleDb

    Friend Enum TK
        Word
        Ident
        Str
        Num
        Sym
    End Enum

    Friend Class Tok
        Public Kind As TK
        Public Text As String
        Public Done As Boolean

        Public Sub New(ByVal k As TK, ByVal s As String)
            Kind = k
            Text = s
        End Sub

        ''' <summary>The bare name of a word or a [bracketed]/"quoted" identifier.</summary>
        Public ReadOnly Property Name As String
            Get
                If Kind = TK.Ident Then
                    If Text.StartsWith("[") Then Return Text.Substring(1, Text.Length - 2).Replace("]]", "]")
                    Return Text.Substring(1, Text.Length - 2).Replace("""""", """")
                End If
                Return Text
            End Get
        End Property

        ''' <summary>The value of a string literal, without its quotes.</summary>
        Public ReadOnly Property StrValue As String
            Get
                Return Text.Substring(1, Text.Length - 2).Replace("''", "'")
            End Get
        End Property

        Public Function IsW(ByVal word As String) As Boolean
            Return Kind = TK.Word AndAlso String.Equals(Text, word, StringComparison.OrdinalIgnoreCase)
        End Function

        Public Function IsS(ByVal sym As String) As Boolean
            Return Kind = TK.Sym AndAlso Text = sym
        End Function

        Public ReadOnly Property IsName As Boolean
            Get
                Return Kind = TK.Word OrElse Kind = TK.Ident
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return Text
        End Function

        Public Shared Function Quote(ByVal s As String) As String
            Return "'" & s.Replace("'", "''") & "'"
        End Function

        Public Shared Function Bracket(ByVal s As String) As String
            Return "[" & s.Replace("]", "]]") & "]"
        End Function
    End Class

    Friend Module TSqlTokens

        Public Function Tokenize(ByVal s As String) As List(Of Tok)
            Dim l As New List(Of Tok)
            Dim i As Integer = 0
            Dim n As Integer = s.Length
            While i < n
                Dim c As Char = s(i)
                If Char.IsWhiteSpace(c) Then
                    i += 1
                ElseIf c = "-"c AndAlso i + 1 < n AndAlso s(i + 1) = "-"c Then
                    While i < n AndAlso s(i) <> vbLf
                        i += 1
                    End While
                ElseIf c = "/"c AndAlso i + 1 < n AndAlso s(i + 1) = "*"c Then
                    Dim e As Integer = s.IndexOf("*/", i + 2)
                    i = If(e < 0, n, e + 2)
                ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso s(i + 1) = "'"c AndAlso (i = 0 OrElse Not IsIdentChar(s(i - 1)))) Then
                    If c <> "'"c Then i += 1
                    Dim sb As New StringBuilder("'")
                    i += 1
                    While i < n
                        If s(i) = "'"c Then
                            If i + 1 < n AndAlso s(i + 1) = "'"c Then
                                sb.Append("''")
                                i += 2
                            Else
                                i += 1
                                Exit While
                            End If
                        Else
                            sb.Append(s(i))
                            i += 1
                        End If
                    End While
                    sb.Append("'")
                    l.Add(New Tok(TK.Str, sb.ToString))
                ElseIf c = "["c Then
                    Dim j As Integer = i + 1
                    While j < n
                        If s(j) = "]"c Then
                            If j + 1 < n AndAlso s(j + 1) = "]"c Then
                                j += 2
                                Continue While
                            End If
                            Exit While
                        End If
                        j += 1
                    End While
                    l.Add(New Tok(TK.Ident, s.Substring(i, Math.Min(j, n - 1) - i + 1)))
                    i = j + 1
                ElseIf c = """"c Then
                    ' The identifier ends at the next double quote, so a doubled quote inside it
                    ' splits the token, whereas SQL Server reads the doubled quote as one quote
                    ' character.
                    Dim j As Integer = s.IndexOf(""""c, i + 1)
                    If j < 0 Then j = n - 1
                    l.Add(New Tok(TK.Ident, s.Substring(i, j - i + 1)))
                    i = j + 1
                ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(s(i + 1)) AndAlso (l.Count = 0 OrElse Not l(l.Count - 1).IsName)) Then
                    Dim j As Integer = i
                    While j < n AndAlso (Char.IsDigit(s(j)) OrElse s(j) = "."c)
                        j += 1
                    End While
                    If j < n AndAlso (s(j) = "e"c OrElse s(j) = "E"c) AndAlso j + 1 < n AndAlso (Char.IsDigit(s(j + 1)) OrElse s(j + 1) = "-"c OrElse s(j + 1) = "+"c) Then
                        j += 2
                        While j < n AndAlso Char.IsDigit(s(j))
                            j += 1
                        End While
                    End If
                    l.Add(New Tok(TK.Num, s.Substring(i, j - i)))
                    i = j
                ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c Then
                    Dim j As Integer = i
                    While j < n AndAlso (IsIdentChar(s(j)) OrElse s(j) = "@"c OrElse s(j) = "#"c OrElse s(j) = "$"c)
                        j += 1
                    End While
                    l.Add(New Tok(TK.Word, s.Substring(i, j - i)))
                    i = j
                Else
                    Dim two As String = If(i + 1 < n, s.Substring(i, 2), "")
                    If two = "<=" OrElse two = ">=" OrElse two = "<>" OrElse two = "!=" OrElse two = "||" OrElse two = "==" Then
                        l.Add(New Tok(TK.Sym, two))
                        i += 2
                    Else
                        l.Add(New Tok(TK.Sym, c.ToString))
                        i += 1
                    End If
                End If
            End While
            Return l
        End Function

        Private Function IsIdentChar(ByVal c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) OrElse c = "_"c
        End Function

        Public Function Join(ByVal l As IEnumerable(Of Tok)) As String
            Dim sb As New StringBuilder
            Dim prev As Tok = Nothing
            For Each t In l
                If prev IsNot Nothing AndAlso Not (t.IsS(".") OrElse prev.IsS(".") OrElse (t.IsS("(") AndAlso prev.Kind = TK.Word) OrElse t.IsS(",") OrElse t.IsS(")") OrElse prev.IsS("(")) Then sb.Append(" ")
                sb.Append(t.Text)
                prev = t
            Next
            Return sb.ToString
        End Function

        ''' <summary>Index of the ")" matching the "(" at i, or -1.</summary>
        Public Function CloseOf(ByVal l As List(Of Tok), ByVal i As Integer) As Integer
            Dim d As Integer = 0
            For k As Integer = i To l.Count - 1
                If l(k).IsS("(") Then d += 1
                If l(k).IsS(")") Then
                    d -= 1
                    If d = 0 Then Return k
                End If
            Next
            Return -1
        End Function

        ''' <summary>Index of the "(" matching the ")" at i, or -1.</summary>
        Public Function OpenOf(ByVal l As List(Of Tok), ByVal i As Integer) As Integer
            Dim d As Integer = 0
            For k As Integer = i To 0 Step -1
                If l(k).IsS(")") Then d += 1
                If l(k).IsS("(") Then
                    d -= 1
                    If d = 0 Then Return k
                End If
            Next
            Return -1
        End Function

        ''' <summary>First index >= start at paren depth 0 (relative to start) of a word, or -1.</summary>
        Public Function FindTop(ByVal l As List(Of Tok), ByVal start As Integer, ByVal stopAt As Integer, ParamArray words() As String) As Integer
            Dim d As Integer = 0
            For k As Integer = start To Math.Min(stopAt, l.Count) - 1
                If l(k).IsS("(") Then d += 1
                If l(k).IsS(")") Then d -= 1
                If d < 0 Then Return -1
                If d = 0 Then
                    For Each w In words
                        If w = "," Or w = ";" Then
                            If l(k).IsS(w) Then Return k
                        ElseIf l(k).IsW(w) Then
                            Return k
                        End If
                    Next
                End If
            Next
            Return -1
        End Function

        ''' <summary>Splits l(from..to-1) at top-level commas.</summary>
        Public Function SplitTop(ByVal l As List(Of Tok), ByVal from As Integer, ByVal [to] As Integer) As List(Of List(Of Tok))
            Dim r As New List(Of List(Of Tok))
            Dim cur As New List(Of Tok)
            Dim d As Integer = 0
            For k As Integer = from To [to] - 1
                Dim t = l(k)
                If t.IsS("(") Then d += 1
                If t.IsS(")") Then d -= 1
                If d = 0 AndAlso t.IsS(",") Then
                    r.Add(cur)
                    cur = New List(Of Tok)
                Else
                    cur.Add(t)
                End If
            Next
            If cur.Count > 0 OrElse r.Count > 0 Then r.Add(cur)
            Return r
        End Function

        ''' <summary>Splits a command text into statements at top-level semicolons.</summary>
        Public Function SplitStatements(ByVal l As List(Of Tok)) As List(Of List(Of Tok))
            Dim r As New List(Of List(Of Tok))
            Dim cur As New List(Of Tok)
            For Each t In l
                If t.IsS(";") Then
                    If cur.Count > 0 Then r.Add(cur)
                    cur = New List(Of Tok)
                Else
                    cur.Add(t)
                End If
            Next
            If cur.Count > 0 Then r.Add(cur)
            Return r
        End Function

    End Module

End Namespace
