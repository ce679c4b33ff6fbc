' EstimatingService: the quote files and logins it answers from.
'
' A quote file (<anything>.quote) holds lines "Name = value"; blank lines and lines starting with #
' are skipped. One value each:
'   Company, EstNum, JobNum (EstNum when absent), Status (open, closed or quote),
'   Modified (yyyy-MM-dd HH:mm:ss), DateIn, DateOut, Estimator, LoanCar (yes/no),
'   FirstName, LastName, Address1, Address2, Suburb, State, PostCode, PhoneHome, PhoneWork, Fax,
'   Mobile, Email, Insurer, ClaimNo, Assessor, AssessorPhone, AssessorMobile, AssessorEmail,
'   Make, Model, Badge, Year, Transmission, Rego, VIN, Colour
' and lines that repeat:
'   Item = <sub-quote> <category> <quantity> <rate>   sub-quote 0 is the quote, 1, 2... additionals;
'                                                     categories RR, RI, REF, MEC, MISC, SUBLET, DC, PARTS
'   Authorised = <sub-quote> ...                      the sub-quotes the insurer authorised
'   Note = <yyyy-MM-dd HH:mm> | <Printed or Internal> | <text>
'   Image = <file name in the folder>
' logins.txt holds one "company|user|password" a line: the password (key, token) a company signs in
' with; the user is asked for only where the client sends one (JaldeVik's UsernameToken).

Imports System.Globalization

Public Class Quote

    Public Shared ReadOnly Categories As String() = {"RR", "RI", "REF", "MEC", "MISC", "SUBLET", "DC", "PARTS"}

    Public Class QuoteItem
        Public SubQuote As Integer
        Public Category As String
        Public Quantity As Decimal
        Public Rate As Decimal
    End Class

    Public Class QuoteNote
        Public Created As Date
        Public Kind As String
        Public Text As String
    End Class

    Private ReadOnly dFields As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Items As New List(Of QuoteItem)
    Public ReadOnly Notes As New List(Of QuoteNote)
    Public ReadOnly Images As New List(Of String)
    Public ReadOnly Authorised As New List(Of Integer)

    ''' <summary>The quotes of every quote file in the folder, read now.</summary>
    Public Shared Function All() As List(Of Quote)
        Return Directory.GetFiles(Program.Folder, "*.quote").OrderBy(Function(f) f).Select(Function(f) Load(f)).ToList()
    End Function

    Private Shared Function Load(ByVal sFile As String) As Quote
        Dim q As New Quote()
        For Each sLine As String In File.ReadAllLines(sFile)
            Dim i As Integer = sLine.IndexOf("="c)
            If sLine.Trim() = "" OrElse sLine.TrimStart().StartsWith("#") OrElse i < 0 Then Continue For
            Dim sName As String = sLine.Substring(0, i).Trim()
            Dim sValue As String = sLine.Substring(i + 1).Trim()
            Select Case sName.ToLowerInvariant()
                Case "item"
                    Dim s() As String = sValue.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
                    q.Items.Add(New QuoteItem With {.SubQuote = CInt(s(0)), .Category = s(1).ToUpperInvariant(), .Quantity = Decimal.Parse(s(2), CultureInfo.InvariantCulture), .Rate = Decimal.Parse(s(3), CultureInfo.InvariantCulture)})
                Case "authorised"
                    q.Authorised.AddRange(sValue.Split({" "c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(x) CInt(x)))
                Case "note"
                    Dim s() As String = sValue.Split({"|"c}, 3)
                    q.Notes.Add(New QuoteNote With {.Created = ParseDate(s(0)), .Kind = s(1).Trim(), .Text = s(2).Trim()})
                Case "image"
                    q.Images.Add(sValue)
                Case Else
                    q.dFields(sName) = sValue
            End Select
        Next
        Return q
    End Function

    Public Shared Function ParseDate(ByVal sText As String) As Date
        Return Date.Parse(sText.Trim(), CultureInfo.InvariantCulture)
    End Function

    ''' <summary>A value of the file; "" when it has none.</summary>
    Default Public ReadOnly Property Field(ByVal sName As String) As String
        Get
            Dim sValue As String = ""
            dFields.TryGetValue(sName, sValue)
            Return If(sValue, "")
        End Get
    End Property

    Public Function DateOf(ByVal sName As String) As Date?
        If Me(sName) = "" Then Return Nothing
        Return ParseDate(Me(sName))
    End Function

    Public ReadOnly Property Modified As Date
        Get
            Return ParseDate(Me("Modified"))
        End Get
    End Property

    Public ReadOnly Property Status As String
        Get
            Return Me("Status").ToLowerInvariant()
        End Get
    End Property

    Public ReadOnly Property JobNum As String
        Get
            Return If(Me("JobNum") = "", Me("EstNum"), Me("JobNum"))
        End Get
    End Property

    Public ReadOnly Property Customer As String
        Get
            Return (Me("FirstName") & " " & Me("LastName")).Trim()
        End Get
    End Property

    Public ReadOnly Property LoanCar As Boolean
        Get
            Return Me("LoanCar").ToLowerInvariant() = "yes"
        End Get
    End Property

    ''' <summary>Sub-quote 0 and the numbers of the additionals, in order.</summary>
    Public Function SubQuotes() As List(Of Integer)
        Return Items.Select(Function(x) x.SubQuote).Concat({0}).Distinct().OrderBy(Function(n) n).ToList()
    End Function

    ''' <summary>The quote itself and the authorised additionals count towards the job.</summary>
    Public Function Counts(ByVal iSubQuote As Integer) As Boolean
        Return iSubQuote = 0 OrElse Authorised.Contains(iSubQuote)
    End Function

    ''' <summary>Quantity times rate of a category ("" for all) in one sub-quote, or (-1) in those that
    ''' count.</summary>
    Public Function Total(ByVal sCategory As String, Optional ByVal iSubQuote As Integer = -1) As Decimal
        Return Items.Where(Function(x) (sCategory = "" OrElse x.Category = sCategory) AndAlso If(iSubQuote < 0, Counts(x.SubQuote), x.SubQuote = iSubQuote)).Sum(Function(x) x.Quantity * x.Rate)
    End Function

    ''' <summary>The quotes of a company modified at or after a time.</summary>
    Public Shared Function Since(ByVal sCompany As String, ByVal dFrom As Date) As List(Of Quote)
        Return All().Where(Function(q) q("Company") = sCompany AndAlso q.Modified >= dFrom).ToList()
    End Function

    ''' <summary>True when logins.txt has the company with that password (and that user, when one is
    ''' given).</summary>
    Public Shared Function SignsIn(ByVal sCompany As String, ByVal sUser As String, ByVal sPassword As String) As Boolean
        Dim sFile As String = Path.Combine(Program.Folder, "logins.txt")
        If Not File.Exists(sFile) OrElse String.IsNullOrEmpty(sCompany) Then Return False
        For Each sLine As String In File.ReadAllLines(sFile)
            Dim s() As String = sLine.Split("|"c)
            If s.Length = 3 AndAlso s(0) = sCompany AndAlso s(2) = sPassword AndAlso (sUser Is Nothing OrElse s(1) = sUser) Then Return True
        Next
        Return False
    End Function

End Class
