' Replaces the maker's XsysConverter library (cConverter): WORKING REPLACEMENT.
' Written from the program's calls only. cConverter is a Module, so its members are reached both as
' cConverter.ToStr(x) and as a bare ToStr(x) once the namespace XsysConverter (or XsysConverter.cConverter)
' is imported.
'
' Conventions worked out from the callers:
' - Database values arrive as DBNull, Nothing, typed values or text; every member takes all of them.
'   A value that is empty or cannot be read gives 0, False, "" or Date.MinValue (Nothing).
' - ToDec/ToDbl/ToSgl(x, iDecimals): iDecimals is the number of decimal places the result is rounded
'   to (midpoints away from zero); -1 leaves the value unrounded.
' - ToCur(x, bFormat): True gives the amount as text with 2 decimals (labels, text boxes, the
'   DBVersion setting); False gives the amount as a Decimal rounded to 2 places.
' - ToDateStr(x, sFormat, sCulture, oDefault): sFormat "" gives the SQL form 'yyyy-MM-dd' for a date at
'   midnight and 'yyyy-MM-dd HH:mm:ss' otherwise. sCulture names the culture for day and month names
'   ("en-AU" for the fixed day keys); "" uses the current culture. oDefault is returned when x holds no
'   date: text as given ("NULL", "--/--", "Never"), a Date formatted like x would be, Nothing as "".
' - ToDate(x, sFormat): sFormat keeps only the parts the format shows, so "yyyy-MM-dd" gives the date at
'   midnight and "HH:mm" gives a time of day on 1/1/0001, as CDate does for a time.
' - TrimEnd(s, sEnd): removes one trailing sEnd from s in place (ByRef) and returns it.
' - ShowError(Err, sWhere) / ShowException(ex, sWhere): tell the user what failed and where in a
'   MessageBox. ShowError with no error set shows nothing. Called from a worker thread, they show the box on
'   the windows' thread (Mono's WinForms is not thread safe) and return when it is closed.

Imports System.Collections.Generic
Imports System.Globalization
Imports System.Windows.Forms

Namespace XsysConverter

    Public Module cConverter

        Private Const DBDate As String = "yyyy-MM-dd"
        Private Const DBDateTime As String = "yyyy-MM-dd HH:mm:ss"
        Private ReadOnly NamedCultures As New Dictionary(Of String, CultureInfo)(StringComparer.OrdinalIgnoreCase)

        Private ReadOnly DateFormatsDB As String() = {
            "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm", "yyyy-MM-dd",
            "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss.FFFFFFFK", "yyyy-MM-ddTHH:mm:ssK",
            "yyyyMMdd", "yyyyMMdd HH:mm:ss"}

#Region "Helpers"

        Private Function IsEmptyValue(ByVal vValue As Object) As Boolean
            Return vValue Is Nothing OrElse TypeOf vValue Is DBNull
        End Function

        ''' <summary>Reads a number from a typed value or from text (thousands separators, a currency sign,
        ''' surrounding spaces allowed). Returns False when there is no number.</summary>
        Private Function TryGetDecimal(ByVal vValue As Object, ByRef dResult As Decimal) As Boolean
            dResult = 0D
            If IsEmptyValue(vValue) Then Return False
            Try
                Select Case Type.GetTypeCode(vValue.GetType())
                    Case TypeCode.Decimal, TypeCode.Double, TypeCode.Single, TypeCode.Int16, TypeCode.Int32, TypeCode.Int64,
                         TypeCode.Byte, TypeCode.SByte, TypeCode.UInt16, TypeCode.UInt32, TypeCode.UInt64
                        If TypeOf vValue Is Double AndAlso (Double.IsNaN(CDbl(vValue)) OrElse Double.IsInfinity(CDbl(vValue))) Then Return False
                        If TypeOf vValue Is Single AndAlso (Single.IsNaN(CSng(vValue)) OrElse Single.IsInfinity(CSng(vValue))) Then Return False
                        dResult = Convert.ToDecimal(vValue, CultureInfo.InvariantCulture)
                        Return True
                    Case TypeCode.Boolean
                        dResult = If(CBool(vValue), 1D, 0D)
                        Return True
                    Case TypeCode.DateTime, TypeCode.DBNull, TypeCode.Empty
                        Return False
                End Select
            Catch ex As OverflowException
                Return False
            End Try
            Dim sText As String = TextOf(vValue)
            Return TryParseDecimal(sText, dResult)
        End Function

        Private Function TryParseDecimal(ByVal sText As String, ByRef dResult As Decimal) As Boolean
            dResult = 0D
            If sText Is Nothing Then Return False
            sText = sText.Trim()
            If sText = "" Then Return False
            If sText.StartsWith("$") Then sText = sText.Substring(1).Trim()
            If sText.StartsWith("-$") Then sText = "-" & sText.Substring(2).Trim()
            If Decimal.TryParse(sText, NumberStyles.Any, CultureInfo.CurrentCulture, dResult) Then Return True
            If Decimal.TryParse(sText, NumberStyles.Any, CultureInfo.InvariantCulture, dResult) Then Return True
            dResult = 0D
            Return False
        End Function

        Private Function TryGetDouble(ByVal vValue As Object, ByRef dResult As Double) As Boolean
            dResult = 0
            If IsEmptyValue(vValue) Then Return False
            Select Case Type.GetTypeCode(vValue.GetType())
                Case TypeCode.Double, TypeCode.Single
                    dResult = Convert.ToDouble(vValue, CultureInfo.InvariantCulture)
                    If Double.IsNaN(dResult) OrElse Double.IsInfinity(dResult) Then dResult = 0 : Return False
                    Return True
            End Select
            Dim dDec As Decimal
            If TryGetDecimal(vValue, dDec) Then dResult = CDbl(dDec) : Return True
            ' Text beyond Decimal's range (e.g. "1E+30").
            Dim sText As String = TextOf(vValue).Trim()
            If sText <> "" AndAlso (Double.TryParse(sText, NumberStyles.Any, CultureInfo.CurrentCulture, dResult) OrElse
                                    Double.TryParse(sText, NumberStyles.Any, CultureInfo.InvariantCulture, dResult)) Then
                If Not (Double.IsNaN(dResult) OrElse Double.IsInfinity(dResult)) Then Return True
            End If
            dResult = 0
            Return False
        End Function

        Private Function TextOf(ByVal vValue As Object) As String
            If IsEmptyValue(vValue) Then Return ""
            If TypeOf vValue Is String Then Return CStr(vValue)
            Dim sText As String = Nothing
            If TypeOf vValue Is IConvertible Then
                Try
                    sText = CStr(vValue)
                Catch ex As InvalidCastException
                    sText = Nothing
                End Try
            End If
            If sText Is Nothing Then sText = vValue.ToString()
            Return If(sText, "")
        End Function

        Private Function RoundTo(ByVal dValue As Decimal, ByVal iDecimals As Integer) As Decimal
            If iDecimals < 0 Then Return dValue
            Return Math.Round(dValue, Math.Min(iDecimals, 28), MidpointRounding.AwayFromZero)
        End Function

        Private Function RoundTo(ByVal dValue As Double, ByVal iDecimals As Integer) As Double
            If iDecimals < 0 Then Return dValue
            Return Math.Round(dValue, Math.Min(iDecimals, 15), MidpointRounding.AwayFromZero)
        End Function

        ''' <summary>Reads a date from a Date or from text (SQL forms first, then the current culture, then the
        ''' invariant one). A time with no date falls on 1/1/0001, as CDate gives it.</summary>
        Private Function TryGetDate(ByVal vValue As Object, ByVal sFormat As String, ByRef dtResult As Date) As Boolean
            dtResult = Nothing
            If IsEmptyValue(vValue) Then Return False
            If TypeOf vValue Is Date Then dtResult = CDate(vValue) : Return True
            If TypeOf vValue Is DateTimeOffset Then dtResult = CType(vValue, DateTimeOffset).DateTime : Return True
            If TypeOf vValue Is TimeSpan Then dtResult = Date.MinValue.Add(CType(vValue, TimeSpan)) : Return True
            Dim sText As String = TextOf(vValue).Trim()
            If sText = "" Then Return False
            Dim eStyles As DateTimeStyles = DateTimeStyles.AllowWhiteSpaces Or DateTimeStyles.NoCurrentDateDefault
            If Not String.IsNullOrEmpty(sFormat) Then
                If Date.TryParseExact(sText, sFormat, CultureInfo.InvariantCulture, eStyles, dtResult) Then Return True
                If Date.TryParseExact(sText, sFormat, CultureInfo.CurrentCulture, eStyles, dtResult) Then Return True
            End If
            If Date.TryParseExact(sText, DateFormatsDB, CultureInfo.InvariantCulture, eStyles, dtResult) Then Return True
            If Date.TryParse(sText, CultureInfo.CurrentCulture, eStyles, dtResult) Then Return True
            If Date.TryParse(sText, CultureInfo.InvariantCulture, eStyles, dtResult) Then Return True
            dtResult = Nothing
            Return False
        End Function

        ''' <summary>Keeps only the parts of a date that sFormat shows.</summary>
        Private Function ReduceToFormat(ByVal dtValue As Date, ByVal sFormat As String) As Date
            If String.IsNullOrEmpty(sFormat) Then Return dtValue
            Dim dtResult As Date
            Try
                Dim sText As String = dtValue.ToString(sFormat, CultureInfo.InvariantCulture)
                If Date.TryParseExact(sText, sFormat, CultureInfo.InvariantCulture, DateTimeStyles.NoCurrentDateDefault, dtResult) Then Return dtResult
            Catch ex As FormatException
            End Try
            Return dtValue
        End Function

        ''' <summary>The culture a date is written in: the one named, or the current one; formats made of
        ''' numbers only (the SQL forms among them) are written with the invariant separators.</summary>
        Private Function DateCulture(ByVal sFormat As String, ByVal sCulture As String) As CultureInfo
            If Not String.IsNullOrEmpty(sCulture) Then
                SyncLock NamedCultures
                    Dim oCulture As CultureInfo = Nothing
                    If NamedCultures.TryGetValue(sCulture, oCulture) Then Return oCulture
                    Try
                        oCulture = CultureInfo.GetCultureInfo(sCulture)
                    Catch ex As ArgumentException
                        Return CultureInfo.CurrentCulture
                    End Try
                    ' An English culture is named to get the fixed day and month names ("Mon", "Jan") the
                    ' program uses as keys (Client.WorkFrom("Mon"), MonStartTime). Some runtimes' data
                    ' writes them otherwise ("Mon."), so English cultures take the invariant names.
                    If oCulture.TwoLetterISOLanguageName = "en" Then
                        oCulture = CType(oCulture.Clone(), CultureInfo)
                        Dim oNames As DateTimeFormatInfo = CultureInfo.InvariantCulture.DateTimeFormat
                        With oCulture.DateTimeFormat
                            .AbbreviatedDayNames = oNames.AbbreviatedDayNames
                            .DayNames = oNames.DayNames
                            .AbbreviatedMonthNames = oNames.AbbreviatedMonthNames
                            .MonthNames = oNames.MonthNames
                            .AbbreviatedMonthGenitiveNames = oNames.AbbreviatedMonthGenitiveNames
                            .MonthGenitiveNames = oNames.MonthGenitiveNames
                        End With
                    End If
                    NamedCultures(sCulture) = oCulture
                    Return oCulture
                End SyncLock
            End If
            If sFormat.Contains("MMM") OrElse sFormat.Contains("ddd") OrElse sFormat.Contains("t") OrElse sFormat.Length = 1 Then
                Return CultureInfo.CurrentCulture
            End If
            Return CultureInfo.InvariantCulture
        End Function

        Private Function FormatDate(ByVal dtValue As Date, ByVal sFormat As String, ByVal sCulture As String) As String
            If String.IsNullOrEmpty(sFormat) Then
                sFormat = If(dtValue.TimeOfDay = TimeSpan.Zero, DBDate, DBDateTime)
            End If
            Return dtValue.ToString(sFormat, DateCulture(sFormat, sCulture))
        End Function

#End Region

#Region "Conversions"

        Public Function ToStr(ByVal vValue As Object) As String
            Return TextOf(vValue)
        End Function

        Public Function ToDec(ByVal vValue As Object, Optional ByVal iDecimals As Integer = -1) As Decimal
            Dim dResult As Decimal
            If Not TryGetDecimal(vValue, dResult) Then Return 0D
            Return RoundTo(dResult, iDecimals)
        End Function

        Public Function ToDbl(ByVal vValue As Object, Optional ByVal iDecimals As Integer = -1) As Double
            Dim dResult As Double
            If Not TryGetDouble(vValue, dResult) Then Return 0
            Return RoundTo(dResult, iDecimals)
        End Function

        Public Function ToSgl(ByVal vValue As Object, Optional ByVal iDecimals As Integer = -1) As Single
            Dim dResult As Double
            If Not TryGetDouble(vValue, dResult) Then Return 0
            dResult = RoundTo(dResult, iDecimals)
            If Math.Abs(dResult) > Single.MaxValue Then Return 0
            Return CSng(dResult)
        End Function

        Public Function ToCur(ByVal vValue As Object, Optional ByVal bFormat As Boolean = True) As Object
            Dim dResult As Decimal = ToDec(vValue, 2)
            If bFormat Then Return dResult.ToString("0.00", CultureInfo.CurrentCulture)
            Return dResult
        End Function

        Public Function ToLng(ByVal vValue As Object) As Long
            Dim dResult As Decimal
            If Not TryGetDecimal(vValue, dResult) Then Return 0
            dResult = Math.Round(dResult, MidpointRounding.AwayFromZero)
            If dResult > Long.MaxValue OrElse dResult < Long.MinValue Then Return 0
            Return CLng(dResult)
        End Function

        Public Function ToInt(ByVal vValue As Object) As Integer
            Dim dResult As Decimal
            If Not TryGetDecimal(vValue, dResult) Then Return 0
            dResult = Math.Round(dResult, MidpointRounding.AwayFromZero)
            If dResult > Integer.MaxValue OrElse dResult < Integer.MinValue Then Return 0
            Return CInt(dResult)
        End Function

        ''' <summary>True for True, a non-zero number (bit 1, -1), "Y"/"Yes"/"T"/"True"/"On"/"Checked" and non-zero
        ''' numeric text, CheckState.Checked; False for everything else, DBNull and Nothing among them.</summary>
        Public Function ToBool(ByVal vValue As Object) As Boolean
            If IsEmptyValue(vValue) Then Return False
            If TypeOf vValue Is Boolean Then Return CBool(vValue)
            If TypeOf vValue Is CheckState Then Return CType(vValue, CheckState) = CheckState.Checked
            Dim dNumber As Decimal
            If Not TypeOf vValue Is String AndAlso TryGetDecimal(vValue, dNumber) Then Return dNumber <> 0D
            Dim sText As String = TextOf(vValue).Trim().ToUpperInvariant()
            Select Case sText
                Case "Y", "YES", "T", "TRUE", "ON", "CHECKED"
                    Return True
                Case "", "N", "NO", "F", "FALSE", "OFF", "UNCHECKED"
                    Return False
            End Select
            If TryParseDecimal(sText, dNumber) Then Return dNumber <> 0D
            Return False
        End Function

        ''' <summary>True when the value is a number or text holding only a number.</summary>
        Public Function IsNumber(ByVal vValue As Object) As Boolean
            If IsEmptyValue(vValue) Then Return False
            If TypeOf vValue Is Boolean OrElse TypeOf vValue Is Date Then Return False
            Dim dNumber As Double
            Return TryGetDouble(vValue, dNumber)
        End Function

        Public Function ToDate(ByVal vValue As Object, Optional ByVal sFormat As String = "") As Date
            Dim dtResult As Date
            If Not TryGetDate(vValue, sFormat, dtResult) Then Return Nothing
            Return ReduceToFormat(dtResult, sFormat)
        End Function

        Public Function ToDateStr(ByVal vValue As Object, Optional ByVal sFormat As String = "", Optional ByVal sCulture As String = "", Optional ByVal oDefault As Object = Nothing) As String
            If sFormat Is Nothing Then sFormat = ""
            Dim dtValue As Date
            If TryGetDate(vValue, sFormat, dtValue) AndAlso dtValue <> Date.MinValue Then
                Return FormatDate(dtValue, sFormat, sCulture)
            End If
            ' No date: the default is given back, a Date one in the same form.
            If TypeOf oDefault Is Date Then
                If CDate(oDefault) = Date.MinValue Then Return ""
                Return FormatDate(CDate(oDefault), sFormat, sCulture)
            End If
            Return TextOf(oDefault)
        End Function

        ''' <summary>Removes one trailing sEnd (e.g. the last delimiter of a joined list) from sText in place.</summary>
        Public Function TrimEnd(ByRef sText As String, ByVal sEnd As String) As String
            If sText Is Nothing Then sText = ""
            If Not String.IsNullOrEmpty(sEnd) AndAlso sText.EndsWith(sEnd, StringComparison.Ordinal) Then
                sText = sText.Substring(0, sText.Length - sEnd.Length)
            End If
            Return sText
        End Function

#End Region

#Region "Errors"

        Private Function MessageTitle() As String
            Dim sTitle As String = ""
            Try
                sTitle = Application.ProductName
            Catch ex As Exception
                sTitle = ""
            End Try
            Return If(String.IsNullOrEmpty(sTitle), "Error", sTitle & " - Error")
        End Function

        ''' <summary>Shows the error box. Mono's WinForms is not thread safe: a box from a worker thread (as the
        ''' forms fetch's) is shown on the windows' thread, and the worker waits for it as before.</summary>
        Private Sub ShowBox(ByVal sMessage As String)
            Dim oForm As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.IsHandleCreated AndAlso f.InvokeRequired)
            If oForm IsNot Nothing Then
                oForm.Invoke(New Action(Sub() MessageBox.Show(sMessage, MessageTitle(), MessageBoxButtons.OK, MessageBoxIcon.Error)))
            Else
                MessageBox.Show(sMessage, MessageTitle(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Sub

        ''' <summary>Tells the user about the error held in oErr (Err when left out) and where it happened.</summary>
        Public Sub ShowError(Optional ByVal oErr As ErrObject = Nothing, Optional ByVal sWhere As String = "")
            If oErr Is Nothing Then oErr = Information.Err()
            ' A thread that ends itself with Abort (as CheckForUpdate does) has not failed.
            If oErr.Number = 0 OrElse TypeOf oErr.GetException() Is Threading.ThreadAbortException Then Exit Sub
            Dim sMessage As String = "An error occurred" & If(String.IsNullOrEmpty(sWhere), "", " in " & sWhere) & "." & vbCrLf & vbCrLf &
                "Error " & oErr.Number & ": " & oErr.Description
            If oErr.Erl > 0 Then sMessage &= vbCrLf & "Line: " & oErr.Erl
            If Not String.IsNullOrEmpty(oErr.Source) Then sMessage &= vbCrLf & "Source: " & oErr.Source
            ShowBox(sMessage)
        End Sub

        ''' <summary>Tells the user about an exception and where it happened.</summary>
        Public Sub ShowException(ByVal ex As Exception, Optional ByVal sWhere As String = "")
            If ex Is Nothing Then Exit Sub
            If String.IsNullOrEmpty(sWhere) AndAlso ex.TargetSite IsNot Nothing Then sWhere = ex.TargetSite.Name
            Dim sMessage As String = "An error occurred" & If(String.IsNullOrEmpty(sWhere), "", " in " & sWhere) & "." & vbCrLf & vbCrLf &
                ex.GetType().Name & ": " & ex.Message
            Dim oInner As Exception = ex.InnerException
            While oInner IsNot Nothing
                sMessage &= vbCrLf & oInner.GetType().Name & ": " & oInner.Message
                oInner = oInner.InnerException
            End While
            ShowBox(sMessage)
        End Sub

#End Region

    End Module

End Namespace
