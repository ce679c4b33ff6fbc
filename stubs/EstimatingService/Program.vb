' Stands in for the estimating systems' web services that the program's sync modules call: WORKING
' REPLACEMENT (a server). One console program answers, each in the form its client in the program
' parses:
'   /uniq                  UNIQ (cSyncUNQ, src/FQAPI): WCF wsHttpBinding, SOAP 1.2 with WS-Addressing:
'                          GetQuotes, GetImage
'   /allalio/<company>     ALLALIO (cSyncALLALIO, src/VQSAPI): WCF basicHttpBinding, SOAP 1.1:
'                          GetQuoteDetails (one workshop's service, so the company is in its address)
'   /jaldevik              JaldeVik (cSyncCZ, src/JALDEVIKAPI): ASMX, SOAP 1.1, signed in with a WSE
'                          UsernameToken: getModifiedJobList, getQuoteList, getQuote
'   /panelquote            PanelQuote (cSyncPQ): GET ?repairerID=&key=&datetime= answering a JSON array
'   /autoline/<company>/   Autoline (cSyncAL): GET ?fromDateTime= with a "token" header, a JSON array
'   /images/<file>         the image files the quotes name (PanelQuote downloads them by address)
' Usage: EstimatingService.exe <port> <folder>. It listens on http://localhost:<port>/ and reads, on
' every call, the quote files (*.quote) and the logins (logins.txt) of the folder (see Quote.vb for
' their form). Each answer is worked out from them: the quotes of the company that signs in, modified
' since the date the call passes. A wrong password, key or token is refused as each client expects:
' a SOAP fault (UNIQ, JaldeVik), or an HTTP error whose text is no JSON list (PanelQuote, Autoline).
' Only the operations and fields the program reads are answered.

Module Program

    ''' <summary>The folder of the quote files, from the command line.</summary>
    Public Folder As String

    Sub Main(ByVal args As String())
        If args.Length <> 2 OrElse Not IsNumeric(args(0)) OrElse Not Directory.Exists(args(1)) Then
            Console.Error.WriteLine("Usage: EstimatingService.exe <port> <folder of quote files>")
            Environment.Exit(2)
        End If
        Folder = Path.GetFullPath(args(1))
        Dim oListener As New HttpListener()
        oListener.Prefixes.Add("http://localhost:" & CInt(args(0)) & "/")
        oListener.Start()
        ' The one line on standard output: whoever started the service may wait for it.
        Console.WriteLine("EstimatingService listening on http://localhost:" & CInt(args(0)) & "/ with the quotes in " & Folder)
        Do
            Dim ctx As HttpListenerContext = oListener.GetContext()
            ' Each call on standard error, as a server's log.
            Console.Error.WriteLine(Now.ToString("HH:mm:ss") & " " & ctx.Request.HttpMethod & " " & ctx.Request.Url.PathAndQuery)
            Try
                Answer(ctx)
            Catch ex As Exception
                Console.Error.WriteLine(ctx.Request.Url.ToString() & ": " & ex.ToString())
                Try
                    Reply(ctx, 500, "text/plain", ex.Message)
                Catch
                End Try
            End Try
        Loop
    End Sub

    Private Sub Answer(ByVal ctx As HttpListenerContext)
        Dim sParts() As String = ctx.Request.Url.AbsolutePath.Trim("/"c).Split("/"c)
        Dim sNext As String = If(sParts.Length > 1, Uri.UnescapeDataString(sParts(1)), "")
        Select Case sParts(0).ToLowerInvariant()
            Case "uniq"
                Soap.Uniq(ctx)
            Case "allalio"
                Soap.Allalio(ctx, sNext)
            Case "jaldevik"
                Soap.JaldeVik(ctx)
            Case "panelquote"
                Json.PanelQuote(ctx)
            Case "autoline"
                Json.Autoline(ctx, sNext)
            Case "images"
                ' Only a file that a quote names as its image is given out.
                If Quote.All().Any(Function(q) q.Images.Contains(sNext)) Then
                    Reply(ctx, 200, "image/jpeg", File.ReadAllBytes(Path.Combine(Folder, sNext)))
                Else
                    Reply(ctx, 404, "text/plain", "No such image")
                End If
            Case Else
                Reply(ctx, 404, "text/plain", "No such service")
        End Select
    End Sub

    Public Sub Reply(ByVal ctx As HttpListenerContext, ByVal iStatus As Integer, ByVal sContentType As String, ByVal sText As String)
        Reply(ctx, iStatus, sContentType & "; charset=utf-8", New Text.UTF8Encoding(False).GetBytes(sText))
    End Sub

    Public Sub Reply(ByVal ctx As HttpListenerContext, ByVal iStatus As Integer, ByVal sContentType As String, ByVal aBody As Byte())
        ctx.Response.StatusCode = iStatus
        ctx.Response.ContentType = sContentType
        ctx.Response.ContentLength64 = aBody.Length
        ctx.Response.OutputStream.Write(aBody, 0, aBody.Length)
        ctx.Response.Close()
    End Sub

End Module
