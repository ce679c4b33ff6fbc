' EstimatingService: the JSON services, PanelQuote and Autoline. Each answers a JSON array of the
' quotes the call asks for, with the field names the program's modules read.

Imports System.Globalization
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

''' <summary>
''' Unlike the real PanelQuote and Autoline services, which answer from their own systems, these
''' handlers build every answer at the time of the call from the folder's quote files and
''' logins.txt. The login check matches only company and password, never a user. Each handler maps a
''' quote's status to a letter and counts totals over sub-quote 0 plus the authorised additionals
''' only. The PanelQuote SUP9 field is always 0, and note SyncIDs are made up from EstNum.
''' </summary>
Module Json

    ''' <summary>A text value; null when empty.</summary>
    Private Function Str(ByVal sValue As String) As JToken
        Return If(String.IsNullOrEmpty(sValue), JValue.CreateNull(), New JValue(sValue))
    End Function

    Private Function DateText(ByVal dValue As Date?, ByVal sFormat As String) As JToken
        Return If(dValue.HasValue, New JValue(dValue.Value.ToString(sFormat, CultureInfo.InvariantCulture)), JValue.CreateNull())
    End Function

    ''' <summary>GET ?repairerID=&amp;key=&amp;datetime=yyyy-MM-dd HH:mm:ss: the repairer's quotes modified
    ''' since then, with their notes, task figures and image addresses. A wrong key is answered with a
    ''' plain message, which the module shows.</summary>
    Public Sub PanelQuote(ByVal ctx As HttpListenerContext)
        Dim sRepairer As String = ctx.Request.QueryString("repairerID")
        If Not Quote.SignsIn(sRepairer, Nothing, ctx.Request.QueryString("key")) Then
            Reply(ctx, 403, "text/plain", "Access denied: unknown repairer ID or key.")
            Return
        End If
        Dim sImages As String = ctx.Request.Url.GetLeftPart(UriPartial.Authority) & "/images/"
        Dim aQuotes As New JArray()
        For Each q As Quote In Quote.Since(sRepairer, Quote.ParseDate(ctx.Request.QueryString("datetime")))
            ' Note IDs are the service's own, with its base of 10000000000 added.
            Dim lNoteBase As Long = 10000000000L + CLng(Val(q("EstNum"))) * 100
            aQuotes.Add(New JObject(
                New JProperty("EstNum", q("EstNum")), New JProperty("Status", If(q.Status = "open", "O", If(q.Status = "closed", "C", "Q"))),
                New JProperty("PartsTotal", q.Total("PARTS")), New JProperty("JobTotal", q.Total("")),
                New JProperty("DateIn", DateText(q.DateOf("DateIn"), "yyyy-MM-dd")), New JProperty("DateOut", DateText(q.DateOf("DateOut"), "yyyy-MM-dd")),
                New JProperty("Customer", Str(q.Customer)), New JProperty("Address1", Str(q("Address1"))), New JProperty("Address2", Str(q("Address2"))),
                New JProperty("City", Str(q("Suburb"))), New JProperty("PostCode", Str(q("PostCode"))), New JProperty("PhoneHome", Str(q("PhoneHome"))),
                New JProperty("PhoneWork", Str(q("PhoneWork"))), New JProperty("Fax", Str(q("Fax"))), New JProperty("Mobile", Str(q("Mobile"))),
                New JProperty("Email", Str(q("Email"))), New JProperty("Insurer", Str(q("Insurer"))), New JProperty("ClaimNum", Str(q("ClaimNo"))),
                New JProperty("Vehicle", Str(q("Make"))), New JProperty("Model", Str(q("Model"))), New JProperty("Badge", Str(q("Badge"))),
                New JProperty("BuildYear", Str(q("Year"))), New JProperty("Rego", Str(q("Rego"))), New JProperty("VIN", Str(q("VIN"))),
                New JProperty("EstimatorName", Str(q("Estimator"))), New JProperty("AssessorName", Str(q("Assessor"))),
                New JProperty("AssessorPhone", Str(q("AssessorPhone"))), New JProperty("AssessorEmail", Str(q("AssessorEmail"))),
                New JProperty("LoanCar", If(q.LoanCar, 1, 0)), New JProperty("SUP9", 0),
                New JProperty("ImageOrder", String.Join(",", q.Images.Select(Function(i) sImages & Uri.EscapeDataString(i)))),
                New JProperty("Notes", New JArray(q.Notes.Select(Function(x, i) New JObject(New JProperty("SyncID", lNoteBase + i + 1),
                    New JProperty("Created", x.Created.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)), New JProperty("Details", x.Text),
                    New JProperty("Category", Left(x.Kind, 1)))))),
                New JProperty("Tasks", New JArray(Quote.Categories.Where(Function(c) c <> "PARTS" AndAlso q.Total(c) > 0).Select(Function(c) New JObject(
                    New JProperty("TaskCode", c), New JProperty("Amount", q.Total(c))))))))
        Next
        Reply(ctx, 200, "application/json", aQuotes.ToString(Formatting.None))
    End Sub

    ''' <summary>GET /autoline/&lt;company&gt;/?fromDateTime=yyyy-MM-dd HH:mm:ss with the company's token in a
    ''' "token" header: the company's work in progress modified since then. WIPStatus: M a quote, W in
    ''' the workshop, C closed. A wrong token gets 401 with a plain message.</summary>
    Public Sub Autoline(ByVal ctx As HttpListenerContext, ByVal sCompany As String)
        If Not Quote.SignsIn(sCompany, Nothing, ctx.Request.Headers("token")) Then
            Reply(ctx, 401, "text/plain", "Unauthorized")
            Return
        End If
        Dim aQuotes As New JArray()
        For Each q As Quote In Quote.Since(sCompany, Quote.ParseDate(ctx.Request.QueryString("fromDateTime")))
            aQuotes.Add(New JObject(
                New JProperty("EstimateNo", CLng(Val(q("EstNum")))), New JProperty("JobNo", q.JobNum),
                New JProperty("WIPStatus", If(q.Status = "open", "W", If(q.Status = "closed", "C", "M"))),
                New JProperty("WIPParts", q.Total("PARTS")), New JProperty("JobTotal", q.Total("")),
                New JProperty("DateTimeDueIn", DateText(q.DateOf("DateIn"), "yyyy-MM-ddTHH:mm:ss")), New JProperty("DateTimeDueOut", DateText(q.DateOf("DateOut"), "yyyy-MM-ddTHH:mm:ss")),
                New JProperty("CustomerName", Str(q.Customer)), New JProperty("CustomerAddress001", Str(q("Address1"))),
                New JProperty("CustomerAddress002", Str(q("Address2"))), New JProperty("CustomerAddress004", Str(q("Suburb"))),
                New JProperty("CustomerAddress005", Str(q("State"))),
                New JProperty("Customer", New JObject(New JProperty("Postcode", Str(q("PostCode"))), New JProperty("HomePhoneNo", Str(q("PhoneHome"))),
                    New JProperty("WorkPhoneNo", Str(q("PhoneWork"))), New JProperty("FaxNo", Str(q("Fax"))), New JProperty("MobileNo", Str(q("Mobile"))),
                    New JProperty("Email", Str(q("Email"))))),
                New JProperty("Vehicle", New JObject(New JProperty("Description", Str(q("Make"))), New JProperty("ModelCode", Str(q("Model"))),
                    New JProperty("ModelVariant", Str(q("Badge"))), New JProperty("ModelYear", Str(q("Year"))), New JProperty("Transmission", Str(q("Transmission"))),
                    New JProperty("RegNo", Str(q("Rego"))), New JProperty("ChassisNumber", Str(q("VIN"))), New JProperty("ColourWheelbase", Str(q("Colour")))))))
        Next
        Reply(ctx, 200, "application/json", aQuotes.ToString(Formatting.None))
    End Sub

End Module
