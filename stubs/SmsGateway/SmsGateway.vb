' Stands in for the SMS gateway that cMessaging sends through (SendSms, GetSMSBalance) and for the rest of
' the same online service of the maker's (forms data, update check, translation download): WORKING
' REPLACEMENT (a server), a console program that the program's settings SMSGatewayURL and
' OnlineServiceURL point at.
' Start: mono SmsGateway.exe <port> <folder> <starting credit>
' Every request's query names the client (clientcode and subscriptionkey, as cNetFunctions.PrepareURL
' adds them). SMS are POSTs (application/x-www-form-urlencoded):
'   action=sendsms&from=..&to=<numbers, comma-separated>&msg=..  appends a line "time<TAB>from<TAB>to<TAB>text"
'     per number to outbox.txt in the folder, takes one credit a number and answers
'     "1|<n> message(s) sent|<log id>", the log id being the number of the send's first outbox line;
'   action=checkbalance  answers the credit left.
' Anything it can't do is answered "0|<reason>". The credit lives as long as the process.
' The service's other requests (the query's request) are answered from files in the folder, read on each call:
'   getFormsData&return=assignment  the form headers of forms.txt, a line "id|name|assignment|value"
'     (assignment any, department, task or subtask; value that one's ID), as a JSON array of
'     id, name, assignment, assignment_value;
'   getFormsData&return=jobdata  for each job of the posted job_ids (or the query's job_id: its object
'     alone) job_id and its forms of jobforms.txt, a line "job_id|header_id|status" (status A, C or
'     another), each header_id and status;
'   getFormsData&return=url&header_id=..&job_id=..  {"action":"openform","url":..}, the address of
'     the form's view here (request=formView: the form's name, the job and its status);
'   updateCheck  the newest versions, version.txt's "<program version>|<database version>";
'   getTranslation&language=..  the rows of translation-<language>.txt, "english<TAB>translation" a line
'     (those with a translation unless showall=1); with action=getdate the day that file was written.

Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Web
Imports System.Web.Script.Serialization

Friend Module SmsGateway
    Private Folder As String, Outbox As String
    Private Credit As Integer

    Sub Main(ByVal args As String())
        If args.Length < 3 Then
            Console.Error.WriteLine("usage: mono SmsGateway.exe <port> <folder> <starting credit>")
            Environment.Exit(2)
        End If
        Folder = args(1)
        Directory.CreateDirectory(Folder)
        Outbox = Path.Combine(Folder, "outbox.txt")
        Credit = CInt(args(2))
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://localhost:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("SMS gateway on http://localhost:" & args(0) & "/, outbox " & Outbox & ", credit " & Credit)

        Do
            Dim c As HttpListenerContext = listener.GetContext()
            Dim sAnswer As String
            Try
                sAnswer = Answer(c.Request)
            Catch ex As Exception
                sAnswer = "0|" & ex.Message
            End Try
            Dim b As Byte() = Encoding.UTF8.GetBytes(sAnswer)
            c.Response.ContentType = "text/plain; charset=utf-8"
            c.Response.ContentLength64 = b.Length
            c.Response.OutputStream.Write(b, 0, b.Length)
            c.Response.Close()
        Loop
    End Sub

    Private Function Answer(ByVal r As HttpListenerRequest) As String
        If r.QueryString("clientcode") = "" Or r.QueryString("subscriptionkey") = "" Then Return "0|Unknown client"
        Dim form As Specialized.NameValueCollection
        Using sr As New StreamReader(r.InputStream, Encoding.UTF8)
            form = HttpUtility.ParseQueryString(sr.ReadToEnd())
        End Using

        Dim q As Specialized.NameValueCollection = r.QueryString
        Select Case q("request")
            Case "getFormsData"
                Return FormsData(q, form("job_ids"), r.Url.Authority)
            Case "formView"
                Dim h As String() = Rows("forms.txt", 4).FirstOrDefault(Function(x) x(0) = q("header_id"))
                Dim f As String() = Rows("jobforms.txt", 3).FirstOrDefault(Function(x) x(0) = q("job_id") And x(1) = q("header_id"))
                Return If(h Is Nothing, "Unknown form", h(1) & ", job " & q("job_id") & ", status " & If(f Is Nothing, "none", f(2)))
            Case "updateCheck"
                If Not File.Exists(Path.Combine(Folder, "version.txt")) Then Return "No version.txt"
                Return File.ReadAllLines(Path.Combine(Folder, "version.txt"))(0).Trim()
            Case "getTranslation"
                Dim sFile As String = Path.Combine(Folder, "translation-" & Path.GetFileName(q("language") & "") & ".txt")
                If Not File.Exists(sFile) Then Return "No translation for the language '" & q("language") & "'"
                If q("action") = "getdate" Then Return File.GetLastWriteTime(sFile).ToString("yyyy-MM-dd")
                Return String.Join(vbCrLf, File.ReadAllLines(sFile).Select(Function(l) l.Split(vbTab)).Where(Function(x) x.Length > 1 AndAlso (x(1) <> "" Or q("showall") = "1")).Select(Function(x) x(0) & vbTab & x(1)))
        End Select

        If r.HttpMethod <> "POST" Then Return "0|Requests are POSTed"
        Select Case form("action")
            Case "checkbalance"
                Return Credit.ToString()
            Case "sendsms"
                Dim numbers As String() = (form("to") & "").Split(","c).Select(Function(n) n.Trim()).Where(Function(n) n <> "").ToArray()
                Dim sText As String = form("msg") & ""
                If numbers.Length = 0 Then Return "0|No mobile number to send to"
                If sText.Trim() = "" Then Return "0|No message text"
                If numbers.Length > Credit Then Return "0|Not enough credit: " & numbers.Length & " needed, " & Credit & " left"

                Dim lLogID As Long = If(File.Exists(Outbox), File.ReadAllLines(Outbox).Length, 0) + 1
                Dim sTime As String = Now.ToString("yyyy-MM-dd HH:mm:ss"), sOneLine As String = sText.Replace(vbCr, "").Replace(vbLf, "\n")
                File.AppendAllLines(Outbox, numbers.Select(Function(n) sTime & vbTab & form("from") & vbTab & n & vbTab & sOneLine))
                Credit -= numbers.Length
                Return "1|" & numbers.Length & " message(s) sent|" & lLogID
            Case Else
                Return "0|Unknown action '" & form("action") & "'"
        End Select
    End Function

    ''' <summary>request=getFormsData: the form headers, the jobs' forms or a form's address, as return asks.</summary>
    Private Function FormsData(ByVal q As Specialized.NameValueCollection, ByVal sJobIDs As String, ByVal sHost As String) As String
        Dim json As New JavaScriptSerializer
        ' The IDs go as text, as the program's JSON paths match them ('5').
        Dim JobData = Function(sJob As String) New Dictionary(Of String, Object) From {{"job_id", sJob},
            {"forms", Rows("jobforms.txt", 3).Where(Function(x) x(0) = sJob).Select(Function(x) New Dictionary(Of String, String) From {{"header_id", x(1)}, {"status", x(2)}}).ToArray()}}
        Select Case q("return")
            Case "assignment"
                Return json.Serialize(Rows("forms.txt", 4).Select(Function(x) New Dictionary(Of String, String) From {{"id", x(0)}, {"name", x(1)}, {"assignment", x(2)}, {"assignment_value", x(3)}}).ToArray())
            Case "jobdata"
                If q("job_id") <> "" Then Return json.Serialize(JobData(q("job_id")))
                Return json.Serialize((sJobIDs & "").Split(","c).Select(Function(j) j.Trim()).Where(Function(j) j <> "").Select(JobData).ToArray())
            Case "url"
                If Not Rows("forms.txt", 4).Any(Function(x) x(0) = q("header_id")) Then Return "Unknown form"
                Return json.Serialize(New Dictionary(Of String, String) From {{"action", "openform"},
                    {"url", "http://" & sHost & "/?request=formView&header_id=" & q("header_id") & "&job_id=" & q("job_id")}})
            Case Else
                Return "Unknown return '" & q("return") & "'"
        End Select
    End Function

    ''' <summary>The lines of a file in the folder that have n fields or more, split at "|" and trimmed (none without the file).</summary>
    Private Function Rows(ByVal sName As String, ByVal n As Integer) As String()()
        Dim sFile As String = Path.Combine(Folder, sName)
        If Not File.Exists(sFile) Then Return {}
        Return File.ReadAllLines(sFile).Select(Function(l) l.Split("|"c).Select(Function(x) x.Trim()).ToArray()).Where(Function(x) x.Length >= n).ToArray()
    End Function
End Module
