' Replaces: part of System.Data.OleDb (SQL Server through OLE DB), which Mono does not implement.
' Working replacement: the SQL Server built-in functions the program's SQL calls that SQLite
' lacks, registered with SQLite (Mono.Data.Sqlite SqliteFunction). Dates are the stored
' 'yyyy-MM-dd HH:mm:ss' text; results that are dates are given in that form too.
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Module TSqlFunctions
        Private mDone As Boolean

        Public Sub Register()
            If mDone Then Return
            mDone = True
            For Each t In {GetType(FnGetDate), GetType(FnLen), GetType(FnLeft), GetType(FnRight), GetType(FnDateDiff), GetType(FnDateAdd), GetType(FnDatePart),
                           GetType(FnConvert), GetType(FnIsNumeric), GetType(FnCharIndex), GetType(FnCharIndex3), GetType(FnStuff), GetType(FnSpace),
                           GetType(FnYear), GetType(FnMonth), GetType(FnDay), GetType(FnConcat), GetType(FnCeiling), GetType(FnFloor), GetType(FnDateName), GetType(FnReplicate)}
                SqliteFunction.RegisterFunction(t)
            Next
        End Sub

        Friend Function IsNull(ByVal o As Object) As Boolean
            Return o Is Nothing OrElse TypeOf o Is DBNull
        End Function

        Friend Function Str(ByVal o As Object) As String
            If TypeOf o Is Double Then Return CDbl(o).ToString(Inv)
            Return Convert.ToString(o, Inv)
        End Function

        Friend Function AsDate(ByVal o As Object) As DateTime
            Dim d As DateTime
            If Not TryDate(o, d) Then Throw New OleDbException("Conversion failed when converting date and/or time from character string.")
            Return d
        End Function

        Friend Function Unit(ByVal u As Object) As String
            Dim s As String = Str(u).ToLowerInvariant
            Select Case s
                Case "yy", "yyyy", "year" : Return "year"
                Case "qq", "q", "quarter" : Return "quarter"
                Case "mm", "m", "month" : Return "month"
                Case "dy", "y", "dayofyear" : Return "dayofyear"
                Case "dd", "d", "day" : Return "day"
                Case "wk", "ww", "week" : Return "week"
                Case "dw", "w", "weekday" : Return "weekday"
                Case "hh", "hour" : Return "hour"
                Case "mi", "n", "minute" : Return "minute"
                Case "ss", "s", "second" : Return "second"
                Case "ms", "millisecond" : Return "millisecond"
            End Select
            Throw New OleDbException("'" & s & "' is not a recognized datediff option.")
        End Function
    End Module

    <SqliteFunction(Name:="GETDATE", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Friend Class FnGetDate
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return DateText(DateTime.Now)
        End Function
    End Class

    <SqliteFunction(Name:="LEN", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnLen
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args(0)) Then Return DBNull.Value
            Return CLng(Str(args(0)).TrimEnd(" "c).Length)
        End Function
    End Class

    <SqliteFunction(Name:="TSQL_LEFT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class FnLeft
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args(0)) OrElse IsNull(args(1)) Then Return DBNull.Value
            Dim s As String = Str(args(0))
            ' A negative length gives an empty string here, whereas SQL Server's LEFT raises an
            ' invalid length error.
            Dim n As Integer = Math.Max(0, CInt(Convert.ToDouble(args(1))))
            Return If(n >= s.Length, s, s.Substring(0, n))
        End Function
    End Class

    <SqliteFunction(Name:="TSQL_RIGHT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class FnRight
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args(0)) OrElse IsNull(args(1)) Then Return DBNull.Value
            Dim s As String = Str(args(0))
            ' A negative length gives an empty string here, whereas SQL Server's RIGHT raises an
            ' invalid length error.
            Dim n As Integer = Math.Max(0, CInt(Convert.ToDouble(args(1))))
            Return If(n >= s.Length, s, s.Substring(s.Length - n))
        End Function
    End Class

    <SqliteFunction(Name:="DATEDIFF", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class FnDateDiff
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args(1)) OrElse IsNull(args(2)) Then Return DBNull.Value
            Dim a As DateTime = AsDate(args(1)), b As DateTime = AsDate(args(2))
            ' SQL Server counts the unit boundaries crossed between the two dates
            Select Case Unit(args(0))
                Case "year" : Return CLng(b.Year - a.Year)
                Case "quarter" : Return CLng((b.Year - a.Year) * 4 + ((b.Month - 1) \ 3) - ((a.Month - 1) \ 3))
                Case "month" : Return CLng((b.Year - a.Year) * 12 + b.Month - a.Month)
                Case "day", "dayofyear", "weekday" : Return CLng((b.Date - a.Date).TotalDays)
                Case "week"
                    Dim sa As DateTime = a.Date.AddDays(-CInt(a.DayOfWeek)), sb As DateTime = b.Date.AddDays(-CInt(b.DayOfWeek))
                    Return CLng((sb - sa).TotalDays / 7)
                Case "hour" : Return CLng(Math.Floor((Trunc(b, TimeSpan.TicksPerHour) - Trunc(a, TimeSpan.TicksPerHour)).TotalHours + 0.5))
                Case "minute" : Return CLng(Math.Floor((Trunc(b, TimeSpan.TicksPerMinute) - Trunc(a, TimeSpan.TicksPerMinute)).TotalMinutes + 0.5))
                Case "second" : Return CLng(Math.Floor((Trunc(b, TimeSpan.TicksPerSecond) - Trunc(a, TimeSpan.TicksPerSecond)).TotalSeconds + 0.5))
                Case Else : Return CLng((b - a).TotalMilliseconds)
            End Select
        End Function
        Private Shared Function Trunc(ByVal d As DateTime, ByVal ticks As Long) As DateTime
            Return New DateTime(d.Ticks - d.Ticks Mod ticks)
        End Function
    End Class

    <SqliteFunction(Name:="DATEADD", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class FnDateAdd
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args(1)) OrElse IsNull(args(2)) Then Return DBNull.Value
            Dim n As Double = Convert.ToDouble(args(1), Inv)
            Dim d As DateTime = AsDate(args(2))
            Dim i As Integer = CInt(Math.Truncate(n))
            Select Case Unit(args(0))
                Case "year" : d = d.AddYears(i)
                Case "quarter" : d = d.AddMonths(i * 3)
                Case "month" : d = d.AddMonths(i)
                Case "day", "dayofyear", "weekday" : d = d.AddDays(i)
                Case "week" : d = d.AddDays(i * 7)
                Case "hour" : d = d.AddHours(i)
                Case "minute" : d = d.AddMinutes(i)
                Case "second" : d = d.AddSeconds(i)
                Case Else : d = d.AddMilliseconds(i)
            End Select
            Return DateText(d)
        End Function
    End Class

    <SqliteFunction(Name:="DATEPART", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class FnDatePart
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args(1)) Then Return DBNull.Value
            Return Part(Unit(args(0)), AsDate(args(1)))
        End Function
        Friend Shared Function Part(ByVal u As String, ByVal d As DateTime) As Long
            Select Case u
                Case "year" : Return d.Year
                Case "quarter" : Return (d.Month - 1) \ 3 + 1
                Case "month" : Return d.Month
                Case "dayofyear" : Return d.DayOfYear
                Case "day" : Return d.Day
                ' Week and weekday numbers here always count Sunday as the first day of the week,
                ' whereas SQL Server's DATEPART follows the session's SET DATEFIRST setting.
                Case "week" : Return CultureInfo.InvariantCulture.Calendar.GetWeekOfYear(d, CalendarWeekRule.FirstDay, DayOfWeek.Sunday)
                Case "weekday" : Return CInt(d.DayOfWeek) + 1
                Case "hour" : Return d.Hour
                Case "minute" : Return d.Minute
                Case "second" : Return d.Second
                Case Else : Return d.Millisecond
            End Select
        End Function
    End Class

    <SqliteFunction(Name:="DATENAME", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class FnDateName
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args(1)) Then Return DBNull.Value
            Dim d As DateTime = AsDate(args(1))
            Select Case Unit(args(0))
                ' Month and weekday names are always English here, whereas SQL Server's DATENAME
                ' follows the session language.
                Case "month" : Return d.ToString("MMMM", Inv)
                Case "weekday" : Return d.ToString("dddd", Inv)
                Case Else : Return FnDatePart.Part(Unit(args(0)), d).ToString(Inv)
            End Select
        End Function
    End Class

    <SqliteFunction(Name:="YEAR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnYear
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args(0)) Then Return DBNull.Value
            Return CLng(AsDate(args(0)).Year)
        End Function
    End Class

    <SqliteFunction(Name:="MONTH", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnMonth
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args(0)) Then Return DBNull.Value
            Return CLng(AsDate(args(0)).Month)
        End Function
    End Class

    <SqliteFunction(Name:="DAY", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnDay
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args(0)) Then Return DBNull.Value
            Return CLng(AsDate(args(0)).Day)
        End Function
    End Class

    ''' <summary>CONVERT(type, value[, style]) and CAST(value AS type), with the date styles the program uses.</summary>
    <SqliteFunction(Name:="TSQL_CONVERT", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class FnConvert
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim typ As String = Str(args(0))
            Dim v As Object = args(1)
            If IsNull(v) Then Return DBNull.Value
            Dim style As Integer = If(args.Length > 2 AndAlso Not IsNull(args(2)), CInt(Convert.ToDouble(args(2), Inv)), 0)
            If IsTextType(typ) Then
                Dim s As String
                Dim d As DateTime
                If TypeOf v Is String AndAlso CStr(v).Length >= 19 AndAlso TryDateExact(CStr(v), d) Then
                    s = DateStyle(d, style)
                ElseIf TypeOf v Is Double Then
                    s = CDbl(v).ToString(If(style = 0, "0.######", "R"), Inv)
                Else
                    s = Str(v)
                End If
                Dim n As Integer = TypeSize(typ)
                If typ.IndexOf("("c) < 0 Then n = 30
                If n > 0 AndAlso s.Length > n Then s = s.Substring(0, n)
                Return s
            End If
            If IsDateType(typ) Then
                Dim d As DateTime = AsDate(v)
                If BaseType(typ) = "date" Then d = d.Date
                Return DateText(d)
            End If
            Dim r As Object = ToStored(v, typ)
            Dim b As String = BaseType(typ)
            If (b = "decimal" OrElse b = "numeric" OrElse b = "money") AndAlso TypeOf r Is Double Then
                Dim sc As Integer = If(b = "money", 4, 0)
                Dim p As Integer = typ.IndexOf(","c)
                If p > 0 Then Integer.TryParse(typ.Substring(p + 1).TrimEnd(")"c), sc)
                r = Math.Round(CDbl(r), sc, MidpointRounding.AwayFromZero)
            End If
            Return r
        End Function
        Private Shared Function TryDateExact(ByVal s As String, ByRef d As DateTime) As Boolean
            Return DateTime.TryParseExact(s, {"yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF"}, Inv, DateTimeStyles.None, d)
        End Function
        Private Shared Function DateStyle(ByVal d As DateTime, ByVal style As Integer) As String
            Select Case style
                Case 1 : Return d.ToString("MM/dd/yy", Inv)
                Case 3 : Return d.ToString("dd/MM/yy", Inv)
                Case 6 : Return d.ToString("dd MMM yy", Inv)
                Case 8, 108 : Return d.ToString("HH:mm:ss", Inv)
                Case 23 : Return d.ToString("yyyy-MM-dd", Inv)
                Case 101 : Return d.ToString("MM/dd/yyyy", Inv)
                Case 103 : Return d.ToString("dd/MM/yyyy", Inv)
                Case 104 : Return d.ToString("dd.MM.yyyy", Inv)
                Case 105 : Return d.ToString("dd-MM-yyyy", Inv)
                Case 106 : Return d.ToString("dd MMM yyyy", Inv)
                Case 107 : Return d.ToString("MMM dd, yyyy", Inv)
                Case 111 : Return d.ToString("yyyy/MM/dd", Inv)
                Case 112 : Return d.ToString("yyyyMMdd", Inv)
                Case 20, 120 : Return d.ToString("yyyy-MM-dd HH:mm:ss", Inv)
                Case 21, 121 : Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv)
                Case 126 : Return d.ToString("yyyy-MM-ddTHH:mm:ss", Inv)
                ' Style 0 prints the day and hour without padding here, whereas SQL Server pads
                ' each to two places with a space. Any style number not listed above also falls
                ' back to this format, whereas SQL Server rejects style numbers it does not know
                ' with an error.
                Case Else : Return d.ToString("MMM d yyyy h:mmtt", Inv)
            End Select
        End Function
    End Class

    <SqliteFunction(Name:="ISNUMERIC", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnIsNumeric
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args(0)) Then Return 0L
            If Not TypeOf args(0) Is String Then Return 1L
            Dim d As Double
            Return If(Double.TryParse(CStr(args(0)), NumberStyles.Any, Inv, d), 1L, 0L)
        End Function
    End Class

    <SqliteFunction(Name:="CHARINDEX", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class FnCharIndex
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args(0)) OrElse IsNull(args(1)) Then Return DBNull.Value
            ' The search always ignores case, by ordinal comparison, whereas SQL Server's
            ' CHARINDEX follows the collation of its inputs.
            Return CLng(Str(args(1)).IndexOf(Str(args(0)), StringComparison.OrdinalIgnoreCase) + 1)
        End Function
    End Class

    <SqliteFunction(Name:="CHARINDEX", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class FnCharIndex3
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args(0)) OrElse IsNull(args(1)) Then Return DBNull.Value
            Dim s As String = Str(args(1))
            Dim st As Integer = Math.Max(1, CInt(Convert.ToDouble(args(2), Inv))) - 1
            If st >= s.Length Then Return 0L
            ' The search always ignores case, by ordinal comparison, whereas SQL Server follows
            ' the collation of its inputs.
            Return CLng(s.IndexOf(Str(args(0)), st, StringComparison.OrdinalIgnoreCase) + 1)
        End Function
    End Class

    <SqliteFunction(Name:="STUFF", Arguments:=4, FuncType:=FunctionType.Scalar)>
    Friend Class FnStuff
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args(0)) Then Return DBNull.Value
            Dim s As String = Str(args(0))
            Dim st As Integer = CInt(Convert.ToDouble(args(1), Inv)), n As Integer = CInt(Convert.ToDouble(args(2), Inv))
            If st < 1 OrElse st > s.Length OrElse n < 0 Then Return DBNull.Value
            n = Math.Min(n, s.Length - st + 1)
            Return s.Substring(0, st - 1) & If(IsNull(args(3)), "", Str(args(3))) & s.Substring(st - 1 + n)
        End Function
    End Class

    <SqliteFunction(Name:="SPACE", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnSpace
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args(0)) Then Return DBNull.Value
            ' A negative count gives an empty string here, whereas SQL Server's SPACE returns
            ' NULL.
            Return New String(" "c, Math.Max(0, CInt(Convert.ToDouble(args(0), Inv))))
        End Function
    End Class

    <SqliteFunction(Name:="REPLICATE", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class FnReplicate
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args(0)) OrElse IsNull(args(1)) Then Return DBNull.Value
            ' A negative count gives an empty string here, whereas SQL Server's REPLICATE returns
            ' NULL.
            Return String.Concat(Enumerable.Repeat(Str(args(0)), Math.Max(0, CInt(Convert.ToDouble(args(1), Inv)))))
        End Function
    End Class

    <SqliteFunction(Name:="CONCAT", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class FnConcat
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim sb As New Text.StringBuilder
            For Each a In args
                If Not IsNull(a) Then sb.Append(Str(a))
            Next
            Return sb.ToString
        End Function
    End Class

    <SqliteFunction(Name:="TSQL_CEILING", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnCeiling
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args(0)) Then Return DBNull.Value
            ' The result is always a double here, whereas SQL Server's CEILING keeps the numeric
            ' type of its argument, so an integer argument gives an integer.
            Return Math.Ceiling(Convert.ToDouble(args(0), Inv))
        End Function
    End Class

    <SqliteFunction(Name:="TSQL_FLOOR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnFloor
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsNull(args(0)) Then Return DBNull.Value
            ' The result is always a double here, whereas SQL Server's FLOOR keeps the numeric
            ' type of its argument.
            Return Math.Floor(Convert.ToDouble(args(0), Inv))
        End Function
    End Class

End Namespace
