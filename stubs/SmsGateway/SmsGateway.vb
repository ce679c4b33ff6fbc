' Stands in for the SMS gateway that cMessaging sends through (SendSms, GetSMSBalance): WORKING
' REPLACEMENT (a server), a console program that the program's setting SMSGatewayURL points at.
' Start: mono SmsGateway.exe <port> <outbox folder> <starting credit>
' It answers POSTs (application/x-www-form-urlencoded) whose query names the client (clientcode and
' subscriptionkey, as cNetFunctions.PrepareURL adds them):
'   action=sendsms&from=..&to=<numbers, comma-separated>&msg=..  appends a line "time<TAB>from<TAB>to<TAB>text"
'     per number to outbox.txt in the folder, takes one credit a number and answers
'     "1|<n> message(s) sent|<log id>", the log id being the number of the send's first outbox line;
'   action=checkbalance  answers the credit left.
' Anything it can't do is answered "0|<reason>". The credit lives as long as the process.

Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Web

Friend Module SmsGateway
    Private Outbox As String
    Private Credit As Integer

    Sub Main(ByVal args As String())
        If args.Length < 3 Then
            Console.Error.WriteLine("usage: mono SmsGateway.exe <port> <outbox folder> <starting credit>")
            Environment.Exit(2)
        End If
        Directory.CreateDirectory(args(1))
        Outbox = Path.Combine(args(1), "outbox.txt")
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
        If r.HttpMethod <> "POST" Then Return "0|Requests are POSTed"
        If r.QueryString("clientcode") = "" Or r.QueryString("subscriptionkey") = "" Then Return "0|Unknown client"
        Dim form As Specialized.NameValueCollection
        Using sr As New StreamReader(r.InputStream, Encoding.UTF8)
            form = HttpUtility.ParseQueryString(sr.ReadToEnd())
        End Using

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
End Module
