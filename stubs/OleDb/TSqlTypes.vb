' Replaces: part of System.Data.OleDb (SQL Server through OLE DB), which Mono does not implement.
' Working replacement: SQL Server column types as SQLite keeps them (declared type names), with
' the .NET types, sizes and value conversions SQL Server's provider would give for them.
Imports System.Collections.Generic
Imports System.Globalization

Namespace Global.System.Data.OleDb

    Friend Class ColInfo
        Public Name As String
        Public DeclType As String
        Public NotNull As Boolean
        Public Dflt As String
        Public Pk As Integer
        Public IsIdentity As Boolean
    End Class

    Friend Module TSqlTypes

        Public ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
        ''' <summary>
        ''' Dates are written to whole seconds, so fractions are dropped; 10:15:45.500 is stored as
        ''' 10:15:45, unlike SQL Server, where datetime keeps milliseconds to about 3 ms and
        ''' datetime2 keeps up to 100 ns.
        ''' </summary>
        Public Const DateFmt As String = "yyyy-MM-dd HH:mm:ss"

        Public Function BaseType(ByVal decl As String) As String
            If decl Is Nothing Then Return ""
            Dim s As String = decl.Trim.ToLowerInvariant
            Dim p As Integer = s.IndexOf("("c)
            If p >= 0 Then s = s.Substring(0, p).Trim
            Return s.Replace("[", "").Replace("]", "")
        End Function

        Public Function IsTextType(ByVal decl As String) As Boolean
            Select Case BaseType(decl)
                Case "char", "varchar", "nchar", "nvarchar", "text", "ntext", "uniqueidentifier", "sysname", "xml"
                    Return True
            End Select
            Return False
        End Function

        Public Function IsBitType(ByVal decl As String) As Boolean
            Return BaseType(decl) = "bit"
        End Function

        Public Function IsIntType(ByVal decl As String) As Boolean
            Select Case BaseType(decl)
                Case "int", "integer", "smallint", "tinyint", "bigint"
                    Return True
            End Select
            Return False
        End Function

        Public Function IsRealType(ByVal decl As String) As Boolean
            Select Case BaseType(decl)
                Case "float", "real", "decimal", "numeric", "money", "smallmoney", "double"
                    Return True
            End Select
            Return False
        End Function

        Public Function IsDateType(ByVal decl As String) As Boolean
            Select Case BaseType(decl)
                Case "datetime", "smalldatetime", "date", "datetime2", "time"
                    Return True
            End Select
            Return False
        End Function

        ''' <summary>The .NET type SQL Server's provider reports for a declared type, or Nothing when unknown.</summary>
        Public Function NetType(ByVal decl As String) As Type
            Select Case BaseType(decl)
                Case "bit" : Return GetType(Boolean)
                Case "tinyint" : Return GetType(Byte)
                Case "smallint" : Return GetType(Int16)
                Case "int", "integer" : Return GetType(Int32)
                Case "bigint" : Return GetType(Int64)
                Case "float", "double" : Return GetType(Double)
                Case "real" : Return GetType(Single)
                Case "decimal", "numeric", "money", "smallmoney" : Return GetType(Decimal)
                Case "datetime", "smalldatetime", "date", "datetime2" : Return GetType(DateTime)
                ' uniqueidentifier is reported as String in this stub, unlike the OLE DB provider
                ' for SQL Server, which gives Guid for it.
                Case "char", "varchar", "nchar", "nvarchar", "text", "ntext", "uniqueidentifier", "sysname", "xml", "time" : Return GetType(String)
            End Select
            Return Nothing
        End Function

        ''' <summary>ColumnSize as SQL Server's provider reports it.</summary>
        Public Function TypeSize(ByVal decl As String) As Integer
            Dim b As String = BaseType(decl)
            Select Case b
                Case "text" : Return Integer.MaxValue
                Case "ntext" : Return 1073741823
                Case "char", "varchar", "nchar", "nvarchar"
                    Dim p As Integer = decl.IndexOf("("c)
                    If p < 0 Then Return 1
                    Dim inner As String = decl.Substring(p + 1).TrimEnd(")"c, " "c).Trim
                    If inner.ToLowerInvariant = "max" OrElse inner = "-1" Then Return If(b.StartsWith("n"), 1073741823, Integer.MaxValue)
                    Dim v As Integer
                    If Integer.TryParse(inner, v) Then Return v
                    Return 1
                Case "bit" : Return 2
                Case "tinyint" : Return 1
                Case "smallint" : Return 2
                Case "int", "integer", "real" : Return 4
                Case "bigint", "float", "money", "double" : Return 8
                Case "datetime", "smalldatetime", "date", "datetime2" : Return 16
                Case "decimal", "numeric" : Return 19
            End Select
            Return -1
        End Function

        Public Function IsLongType(ByVal decl As String) As Boolean
            Dim b As String = BaseType(decl)
            Return b = "text" OrElse b = "ntext" OrElse (decl IsNot Nothing AndAlso decl.ToLowerInvariant.Contains("(max)"))
        End Function

        ''' <summary>Parses the date forms the program and SQL Server accept.</summary>
        Public Function TryDate(ByVal o As Object, ByRef d As DateTime) As Boolean
            If o Is Nothing OrElse TypeOf o Is DBNull Then Return False
            If TypeOf o Is DateTime Then
                d = CType(o, DateTime)
                Return True
            End If
            If TypeOf o Is Double OrElse TypeOf o Is Int64 OrElse TypeOf o Is Int32 Then
                ' SQL Server counts numbers as days since 1900-01-01
                d = New DateTime(1900, 1, 1).AddDays(Convert.ToDouble(o))
                Return True
            End If
            Dim s As String = o.ToString.Trim
            If s = "" Then Return False
            Dim fmts() As String = {"yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd", "yyyy-MM-dd HH:mm", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyyMMdd", "yyyyMMdd HH:mm:ss", "yyyy/MM/dd", "yyyy/MM/dd HH:mm:ss", "d MMM yyyy", "HH:mm:ss", "HH:mm"}
            If DateTime.TryParseExact(s, fmts, Inv, DateTimeStyles.AllowWhiteSpaces Or DateTimeStyles.NoCurrentDateDefault, d) Then
                If d.Year = 1 Then d = New DateTime(1900, 1, 1) + d.TimeOfDay
                Return True
            End If
            If DateTime.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, d) Then Return True
            Return DateTime.TryParse(s, Inv, DateTimeStyles.AllowWhiteSpaces, d)
        End Function

        Public Function DateText(ByVal d As DateTime) As String
            Return d.ToString(DateFmt, Inv)
        End Function

        Public Function TryNumber(ByVal o As Object, ByRef v As Double) As Boolean
            If o Is Nothing OrElse TypeOf o Is DBNull Then Return False
            If TypeOf o Is Boolean Then
                v = If(CBool(o), 1, 0)
                Return True
            End If
            If TypeOf o Is String Then
                Dim s As String = CStr(o).Trim
                Return Double.TryParse(s, NumberStyles.Float, Inv, v)
            End If
            Try
                v = Convert.ToDouble(o, Inv)
                Return True
            Catch
                Return False
            End Try
        End Function

        ''' <summary>
        ''' A value as it is stored for a column of the declared type, as SQL Server converts what it
        ''' is given: bit as 1/0, numbers as numbers ('' as 0), dates as 'yyyy-MM-dd HH:mm:ss' text.
        ''' Values that do not convert raise the error SQL Server raises.
        ''' </summary>
        Public Function ToStored(ByVal v As Object, ByVal decl As String) As Object
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            If TypeOf v Is DateTime Then
                If IsTextType(decl) Then Return DateText(CDate(v))
                If IsDateType(decl) OrElse decl = "" Then Return DateText(CDate(v))
            End If
            If IsBitType(decl) Then
                If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
                Dim s As String = v.ToString.Trim
                If s = "" Then Return 0L
                If s.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return 1L
                If s.Equals("false", StringComparison.OrdinalIgnoreCase) Then Return 0L
                Dim d As Double
                If TryNumber(v, d) Then Return If(d <> 0, 1L, 0L)
                Throw New OleDbException("Conversion failed when converting the value '" & s & "' to data type bit.")
            End If
            If IsIntType(decl) OrElse IsRealType(decl) Then
                If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
                If TypeOf v Is String AndAlso CStr(v).Trim = "" Then Return 0L
                Dim d As Double
                If TryNumber(v, d) Then
                    If IsIntType(decl) Then
                        If d <> Math.Floor(d) AndAlso TypeOf v Is String Then Throw New OleDbException("Conversion failed when converting the varchar value '" & v.ToString & "' to data type int.")
                        Return CLng(Math.Truncate(d))
                    End If
                    ' The number is stored as the parsed Double, not rounded to the column's
                    ' scale. For decimal(10,2), 1.234 stays 1.234 here, where SQL Server stores
                    ' 1.23. money, which SQL Server rounds to four decimal places, is also kept as
                    ' given.
                    Return d
                End If
                Throw New OleDbException("Error converting data type varchar to " & BaseType(decl) & ". ('" & v.ToString & "')")
            End If
            If IsDateType(decl) Then
                If TypeOf v Is String AndAlso CStr(v).Trim = "" Then Return "1900-01-01 00:00:00"
                Dim dt As DateTime
                If TryDate(v, dt) Then
                    If BaseType(decl) = "date" Then dt = dt.Date
                    ' Seconds are dropped, so 10:15:45 is stored as 10:15. SQL Server rounds
                    ' smalldatetime to the nearest minute instead and would store 10:16.
                    If BaseType(decl) = "smalldatetime" Then dt = New DateTime(dt.Year, dt.Month, dt.Day, dt.Hour, dt.Minute, 0)
                    Return DateText(dt)
                End If
                Throw New OleDbException("Conversion failed when converting date and/or time from character string. ('" & v.ToString & "')")
            End If
            If IsTextType(decl) Then
                If TypeOf v Is Boolean Then Return If(CBool(v), "1", "0")
                If TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Decimal Then Return Convert.ToString(v, Inv)
                ' Text is stored at any length and without padding. SQL Server raises "String or
                ' binary data would be truncated" when a value is longer than char(n) or
                ' varchar(n), and it pads char(n) with spaces to n.
                Return v.ToString
            End If
            If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
            If TypeOf v Is Decimal Then Return Convert.ToDouble(v)
            Return v
        End Function

        ''' <summary>A stored value as the .NET type of the column (DBNull when empty and not text).</summary>
        Public Function FromStored(ByVal v As Object, ByVal t As Type) As Object
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            If t Is Nothing OrElse t Is GetType(Object) OrElse v.GetType Is t Then Return v
            Try
                If t Is GetType(String) Then
                    If TypeOf v Is DateTime Then Return DateText(CDate(v))
                    If TypeOf v Is Double OrElse TypeOf v Is Single Then Return Convert.ToString(v, Inv)
                    If TypeOf v Is Boolean Then Return If(CBool(v), "1", "0")
                    Return v.ToString
                End If
                If t Is GetType(DateTime) Then
                    Dim d As DateTime
                    If TryDate(v, d) Then Return d
                    Return DBNull.Value
                End If
                If t Is GetType(Boolean) Then
                    If TypeOf v Is String Then
                        Dim s As String = CStr(v).Trim
                        If s.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return True
                        If s.Equals("false", StringComparison.OrdinalIgnoreCase) OrElse s = "" Then Return False
                    End If
                    Dim d As Double
                    If TryNumber(v, d) Then Return d <> 0
                    Return DBNull.Value
                End If
                If TypeOf v Is String AndAlso CStr(v).Trim = "" Then Return DBNull.Value
                If TypeOf v Is String Then
                    Dim d As Double
                    If Not TryNumber(v, d) Then Return DBNull.Value
                    v = d
                End If
                If t Is GetType(Int32) OrElse t Is GetType(Int16) OrElse t Is GetType(Byte) OrElse t Is GetType(Int64) Then
                    v = Math.Truncate(Convert.ToDouble(v, Inv))
                End If
                Return Convert.ChangeType(v, t, Inv)
            Catch ex As Exception
                Return DBNull.Value
            End Try
        End Function

        ''' <summary>A column definition for SQLite from SQL Server parts; text columns compare without regard to case.</summary>
        Public Function ColumnSql(ByVal c As ColInfo, ByVal pkInline As Boolean) As String
            Dim s As String = Tok.Bracket(c.Name) & " "
            If c.IsIdentity Then
                Return s & "INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL"
            End If
            s &= If(c.DeclType = "", "", c.DeclType)
            If pkInline Then s &= " PRIMARY KEY"
            If c.NotNull Then s &= " NOT NULL"
            If c.Dflt IsNot Nothing AndAlso c.Dflt <> "" Then s &= " DEFAULT " & If(c.Dflt.StartsWith("("), c.Dflt, "(" & c.Dflt & ")")
            ' SQLite's NOCASE folds only the ASCII letters A to Z, so 'É' and 'é' still compare as
            ' different. SQL Server's usual case-insensitive collations treat them as equal.
            If IsTextType(c.DeclType) Then s &= " COLLATE NOCASE"
            Return s
        End Function

    End Module

End Namespace
