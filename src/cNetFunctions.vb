Imports XsysConverter

''' <summary>
''' Wraps outgoing HTTP calls for the application; every request method first sends its URL through
''' PrepareURL, and the blocking loops raise DoApplicationEvents so the host can stay responsive.
''' </summary>
Public Class cNetFunctions

    ''' <summary>
    ''' Sent as the "referrer" query value on every URL whose fixed parameters are not skipped.
    ''' </summary>
    Public Property Referrer As String

    ' Event broadcast if application must do events
    Public Event DoApplicationEvents()
    ''' <summary>
    ''' Declared here but not raised by any method of this class.
    ''' </summary>
    Public Event ResponseReceived(url As String, response As String)

    ''' <summary>
    ''' The protocol setting is process-wide, so creating any instance switches all later web
    ''' requests in the application to TLS 1.2.
    ''' </summary>
    Public Sub New(referrerName As String)
        Me.Referrer = referrerName
        ' Force all web requests to be TLS1.2 secure
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
    End Sub

    Public Function PrepareURL(sURL As String, Optional dGET As Dictionary(Of String, String) = Nothing, Optional bIgnoreFixedGETParameters As Boolean = False) As String
        Dim dGetThis As New Dictionary(Of String, String)
        Dim sGetString As String = ""
        ' Add default GET parameters
        If bIgnoreFixedGETParameters = False Then
            dGetThis("referrer") = Me.Referrer
            ' IIf returns an Object, so the stored value is the text "1" or "0".
            dGetThis("dev") = IIf(DevEnvironment, 1, 0)
            dGetThis("ppv") = AppVersion
            dGetThis("ppdbv") = DBMVersion
            dGetThis("clientcode") = Client.Code
            dGetThis("subscriptionkey") = Client.SubscriptionKey
        End If
        ' Add provided GET parameters
        If dGET IsNot Nothing Then
            For Each rVar As KeyValuePair(Of String, String) In dGET
                dGetThis(rVar.Key) = rVar.Value
            Next
        End If
        ' Create the GET string
        For Each rVar As KeyValuePair(Of String, String) In dGetThis
            ' Only values are escaped; keys are inserted as given.
            sGetString &= rVar.Key & "=" & System.Uri.EscapeDataString(rVar.Value) & "&"
        Next
        ' If we have a GET string then append
        cConverter.TrimEnd(sGetString, "&")
        If sGetString <> "" Then
            sURL &= IIf(sURL.Contains("?") = False And sGetString <> "", "?", "&") & sGetString
        End If

        Return sURL

    End Function

    ''' <summary>
    ''' Callers pass bExternalURL as PrepareURL's skip flag, so external URLs carry only the
    ''' caller's own GET parameters.
    ''' </summary>
    Public Function GetResponseFromURL(sURL As String, Optional bExternalURL As Boolean = False, Optional dGET As Dictionary(Of String, String) = Nothing, Optional dPOST As Dictionary(Of String, String) = Nothing, Optional dHEADERS As Dictionary(Of String, String) = Nothing) As String

        sURL = PrepareURL(sURL, dGET, bExternalURL)

        Dim hrRequest As System.Net.HttpWebRequest = System.Net.WebRequest.Create(sURL)
        ' This really speed things up for some reason
        hrRequest.AutomaticDecompression = System.Net.DecompressionMethods.GZip Or System.Net.DecompressionMethods.Deflate

        If dHEADERS IsNot Nothing Then
            For Each rVar As KeyValuePair(Of String, String) In dHEADERS
                hrRequest.Headers.Add(rVar.Key, rVar.Value)
            Next
        End If

        ' Do POST
        If dPOST IsNot Nothing Then
            ' The POST body uses the same key=escaped-value&… form as the query string.
            Dim sPostString As String = ""
            For Each rVar As KeyValuePair(Of String, String) In dPOST
                sPostString &= rVar.Key & "=" & System.Uri.EscapeDataString(rVar.Value) & "&"
            Next
            cConverter.TrimEnd(sPostString, "&")
            Dim bPostArray = Text.Encoding.UTF8.GetBytes(sPostString)
            hrRequest.Method = "POST"
            hrRequest.ContentType = "application/x-www-form-urlencoded"
            ' ContentLength must match the byte count, not the character count, since UTF-8
            ' characters outside ASCII take several bytes.
            hrRequest.ContentLength = bPostArray.Length
            ' Writing the body before GetResponse is required; without a POST dictionary the
            ' request stays a GET.
            Dim rsRequest = hrRequest.GetRequestStream
            rsRequest.Write(bPostArray, 0, bPostArray.Length)
            rsRequest.Close()
        End If

        ' Do the GET
        Dim hrResponse As System.Net.HttpWebResponse
        Dim sResponse As System.IO.StreamReader
        Try
            hrResponse = hrRequest.GetResponse
            sResponse = New System.IO.StreamReader(hrResponse.GetResponseStream)
        Catch ex As System.Net.WebException
            hrResponse = Nothing
            ' An HTTP error status arrives as a WebException that carries the server's
            ' response. Its body is returned as text instead of being thrown; with no response
            ' (the server can't be reached) the exception goes on to the caller.
            If ex.Response Is Nothing Then Throw
            sResponse = New System.IO.StreamReader(ex.Response.GetResponseStream)
        End Try
        ' Leading and trailing whitespace is trimmed from the returned body, including for error
        ' bodies.
        Dim ReturnValue = Trim(sResponse.ReadToEnd)
        sResponse.Close()
        If hrResponse IsNot Nothing Then hrResponse.Close()
        Return ReturnValue

    End Function

    ''' <summary>
    ''' The JSON text is posted unchanged as the body. An empty string returns "" without any
    ''' request.
    ''' </summary>
    Public Function SendJsonToUrl(sURL As String, sJson As String, Optional bExternalURL As Boolean = False) As String

        On Error GoTo ErrorTrap

        If sJson = "" Then Return ""

        sURL = PrepareURL(sURL, Nothing, bExternalURL)

        Dim request As System.Net.WebRequest, response As System.Net.WebResponse = Nothing
        Dim reader As System.IO.StreamReader, writer As System.IO.Stream = Nothing
        Dim data As Byte() = System.Text.Encoding.UTF8.GetBytes(sJson)

        request = System.Net.WebRequest.Create(sURL)
        request.Method = "POST"
        request.ContentLength = data.Length
        request.ContentType = "application/x-www-form-urlencoded"

        writer = request.GetRequestStream
        writer.Write(data, 0, data.Length)
        writer.Close()

        response = request.GetResponse
        reader = New System.IO.StreamReader(response.GetResponseStream)
        Dim ReturnValue = Trim(reader.ReadToEnd)
        response.Close()
        reader.Dispose()
        Return ReturnValue


' Any error lands here and is shown through ShowError; the function then returns Nothing.
ErrorTrap:
        cConverter.ShowError(Err, "")
    End Function

    ''' <summary>
    ''' Starts an asynchronous download but waits for it in a loop, raising DoApplicationEvents each
    ''' pass so the host can process its own work meanwhile.
    ''' </summary>
    Public Function DownloadFile(sUrl As String, savePath As String, Optional bExternalURL As Boolean = False) As Boolean
        On Error GoTo ErrorTrap

        sUrl = PrepareURL(sUrl, Nothing, bExternalURL)

        Dim dClient As Net.WebClient = New Net.WebClient()
        dClient.DownloadFileAsync(New Uri(sUrl), savePath)
        Do While dClient.IsBusy
            RaiseEvent DoApplicationEvents()
        Loop
        dClient.Dispose()
        dClient = Nothing

        ' Success means the saved file exceeds 1024 bytes; a smaller file, even if complete,
        ' counts as failure. After an error the result is False.
        Return GetFileSize(savePath) > 1024

ErrorTrap:
        cConverter.ShowError(Err, "")
    End Function

    ''' <summary>
    ''' Unlike DownloadFile, this blocks without raising events and has no error trap, so exceptions
    ''' reach the caller.
    ''' </summary>
    Public Function DownloadImage(sUrl As String, sFilePath As String, Optional bExternalURL As Boolean = False) As Boolean
        sUrl = PrepareURL(sUrl, Nothing, bExternalURL)
        Dim dClient As Net.WebClient = New Net.WebClient
        dClient.DownloadFile(sUrl, sFilePath)
        dClient.Dispose()
        Return System.IO.File.Exists(sFilePath)
    End Function

    ''' <summary>
    ''' Receives the running total of bytes sent so far, not the size of the last chunk.
    ''' </summary>
    Public Delegate Sub UploadFileCallback(lBytesUploaded As Long)
    ''' <summary>
    ''' Streams the file as a PUT body in 4096-byte chunks and returns the server's reply text, or
    ''' Nothing after an error.
    ''' </summary>
    Public Function UploadFile(sUrl As String, filePath As String, Optional bExternalURL As Boolean = False, Optional oFunction As UploadFileCallback = Nothing) As String

        On Error GoTo ErrorTrap

        sUrl = PrepareURL(sUrl, Nothing, bExternalURL)

        Dim hrRequest As System.Net.HttpWebRequest = System.Net.WebRequest.Create(New Uri(sUrl))
        ' Timeout is in milliseconds: 300000 is five minutes.
        hrRequest.Timeout = 300000
        hrRequest.Method = "PUT"
        ' The length is fixed from the file size before streaming, so the bytes written must match
        ' it.
        hrRequest.ContentLength = (New System.IO.FileInfo(filePath)).Length
        ' ReadWrite sharing lets the file be opened even while another process has it open for
        ' writing.
        Dim fsFile As System.IO.FileStream = New System.IO.FileStream(filePath, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.ReadWrite)
        Dim rsRequest As System.IO.Stream = hrRequest.GetRequestStream
        Dim ln As Integer = 0
        Dim Buffer(4095) As Byte
        Dim lBytesUploaded As Long = 0
        Do
            ln = fsFile.Read(Buffer, 0, Buffer.Length)
            If ln = 0 Then Exit Do
            rsRequest.Write(Buffer, 0, ln)
            lBytesUploaded += ln
            ' For a 10000-byte file the callback sees 4096, 8192, then 10000.
            If oFunction IsNot Nothing Then oFunction(lBytesUploaded)
            RaiseEvent DoApplicationEvents()
        Loop
        Dim hrResponse As System.Net.HttpWebResponse = hrRequest.GetResponse
        Dim srResponse As System.IO.StreamReader = New System.IO.StreamReader(hrResponse.GetResponseStream)
        Dim sResponse As String = srResponse.ReadToEnd
        srResponse.Close()
        hrResponse.Close()
        rsRequest.Close()
        fsFile.Close()
        hrRequest = Nothing


        Return sResponse

ErrorTrap:
        cConverter.ShowError(Err, "")
        ' Releases the file handle and cancels the pending request so neither stays open after a
        ' failure.
        If fsFile IsNot Nothing Then fsFile.Close()
        If hrRequest IsNot Nothing Then hrRequest.Abort()
    End Function

End Class
