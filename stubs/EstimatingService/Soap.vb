' EstimatingService: the SOAP services. UNIQ and ALLALIO answer as their WCF services would (the
' message body in the contract's namespace, the data in the namespaces and member order of the data
' contract the client's proxy declares), JaldeVik as an ASMX service behind WSE 3.

Imports System.Globalization

Module Soap

    Private ReadOnly S12 As XNamespace = "http://www.w3.org/2003/05/soap-envelope"
    Private ReadOnly S11 As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Private ReadOnly Wsa10 As XNamespace = "http://www.w3.org/2005/08/addressing"
    Private ReadOnly Wsa04 As XNamespace = "http://schemas.xmlsoap.org/ws/2004/08/addressing"
    Private ReadOnly Wsse As XNamespace = "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-secext-1.0.xsd"
    Private ReadOnly Xsi As XNamespace = "http://www.w3.org/2001/XMLSchema-instance"
    Private ReadOnly Arrays As XNamespace = "http://schemas.microsoft.com/2003/10/Serialization/Arrays"

#Region "Envelopes"

    ''' <summary>The body's operation element of the request.</summary>
    Private Function Operation(ByVal ctx As HttpListenerContext, ByVal s As XNamespace, ByRef oEnvelope As XElement) As XElement
        ' The whole request is read first: bytes left after the envelope would be taken for the next
        ' request on the connection.
        Dim oBody As New MemoryStream()
        ctx.Request.InputStream.CopyTo(oBody)
        oBody.Position = 0
        oEnvelope = XElement.Load(oBody)
        ' The operation is taken from the body's first element, not from the message's action. WCF
        ' picks the operation by the message's Action, so a body whose element the action does not
        ' name is answered here, where WCF would refuse it.
        Return oEnvelope.Element(s + "Body").Elements().First()
    End Function

    ''' <summary>A parameter of the operation by its name; "" when absent or nil.</summary>
    Private Function Arg(ByVal oOperation As XElement, ByVal sName As String) As String
        Dim e As XElement = oOperation.Elements().FirstOrDefault(Function(x) x.Name.LocalName = sName)
        Return If(e Is Nothing, "", e.Value)
    End Function

    ''' <summary>An element, or Nothing (left out) for an empty value.</summary>
    Private Function El(ByVal oName As XName, ByVal oValue As Object) As XElement
        If oValue Is Nothing OrElse TypeOf oValue Is String AndAlso CStr(oValue) = "" Then Return Nothing
        Return New XElement(oName, oValue)
    End Function

    Private Sub Send(ByVal ctx As HttpListenerContext, ByVal s As XNamespace, ByVal sPrefix As String, ByVal oHeader As Object, ByVal oBody As XElement, Optional ByVal iStatus As Integer = 200)
        Dim oEnvelope As New XElement(s + "Envelope", New XAttribute(XNamespace.Xmlns + sPrefix, s),
                                      If(oHeader Is Nothing, Nothing, New XElement(s + "Header", oHeader)), New XElement(s + "Body", oBody))
        Reply(ctx, iStatus, If(s = S12, "application/soap+xml", "text/xml"), oEnvelope.ToString(SaveOptions.DisableFormatting))
    End Sub

    ''' <summary>A SOAP fault; the WCF and ASMX clients throw it as an exception with this text.</summary>
    Private Sub Fault(ByVal ctx As HttpListenerContext, ByVal s As XNamespace, ByVal sPrefix As String, ByVal oHeader As Object, ByVal oCode As XElement, ByVal sText As String)
        Dim oFault As XElement
        If s = S12 Then
            oFault = New XElement(s + "Fault", New XElement(s + "Code", New XElement(s + "Value", sPrefix & ":Sender")),
                                  New XElement(s + "Reason", New XElement(s + "Text", New XAttribute(XNamespace.Xml + "lang", "en"), sText)))
        Else
            oFault = New XElement(s + "Fault", oCode, New XElement("faultstring", sText))
        End If
        Send(ctx, s, sPrefix, oHeader, oFault, 500)
    End Sub

#End Region

#Region "UNIQ"

    Public Sub Uniq(ByVal ctx As HttpListenerContext)
        Dim ns As XNamespace = "https://www.uniqms.com.au/"
        Dim oEnvelope As XElement = Nothing
        Dim op As XElement = Operation(ctx, S12, oEnvelope)
        Dim sMessageID As String = oEnvelope.Element(S12 + "Header")?.Element(Wsa10 + "MessageID")?.Value
        Dim sCompany As String = Arg(op, "companyLoginId")
        If Not Quote.SignsIn(sCompany, Nothing, Arg(op, "password")) Then
            Fault(ctx, S12, "s", UniqHeader("http://www.w3.org/2005/08/addressing/soap/fault", sMessageID), Nothing, "The company login or password is not valid.")
            Return
        End If
        Dim oResult As XElement
        Select Case op.Name.LocalName
            Case "GetQuotes"
                ' A lastModified that is not a date throws here. The catch around each call then
                ' answers with plain text and status 500, unlike WCF, which sends a SOAP fault
                ' when it cannot read a request.
                Dim dSince As Date = Quote.ParseDate(Arg(op, "lastModified"))
                oResult = New XElement(ns + "GetQuotesResult", Quote.Since(sCompany, dSince).Select(Function(q) UniqQuote(q, ns)))
            Case "GetImage"
                Dim sImageID As String = Arg(op, "imageId")
                Dim oQuote As Quote = Quote.All().FirstOrDefault(Function(q) q("Company") = sCompany AndAlso q.Images.Any(Function(i) Path.GetFileNameWithoutExtension(i) = sImageID))
                If oQuote Is Nothing Then
                    Fault(ctx, S12, "s", UniqHeader("http://www.w3.org/2005/08/addressing/soap/fault", sMessageID), Nothing, "No image " & sImageID & ".")
                    Return
                End If
                Dim sFile As String = oQuote.Images.First(Function(i) Path.GetFileNameWithoutExtension(i) = sImageID)
                oResult = New XElement(ns + "GetImageResult", New XElement(ns + "FileName", sFile), New XElement(ns + "ModifiedDate", oQuote.Modified),
                                       New XElement(ns + "ImageData", Convert.ToBase64String(File.ReadAllBytes(Path.Combine(Program.Folder, sFile)))))
            Case Else
                Fault(ctx, S12, "s", UniqHeader("http://www.w3.org/2005/08/addressing/soap/fault", sMessageID), Nothing, "The service has no operation " & op.Name.LocalName & ".")
                Return
        End Select
        Send(ctx, S12, "s", UniqHeader(ns.NamespaceName & "IBririFenService/" & op.Name.LocalName & "Response", sMessageID),
             New XElement(ns + (op.Name.LocalName & "Response"), oResult))
    End Sub

    Private Function UniqHeader(ByVal sAction As String, ByVal sMessageID As String) As Object()
        Return {New XElement(Wsa10 + "Action", New XAttribute(S12 + "mustUnderstand", "1"), sAction), El(Wsa10 + "RelatesTo", sMessageID)}
    End Function

    ''' <summary>A Quote as the contract's XmlSerializer types declare it: Quote, SubQuote, Remark and
    ''' Insurer in the service's namespace, Vehicle, Customer and Address members in the shared one.</summary>
    Private Function UniqQuote(ByVal q As Quote, ByVal ns As XNamespace) As XElement
        Dim sv As XNamespace = "https://www.quoteservice.example/"
        Return New XElement(ns + "Quote",
            El(ns + "QuoteNoRef", q("EstNum")), El(ns + "ClaimNo", q("ClaimNo")), El(ns + "EstimatorName", q("Estimator")),
            El(ns + "DateIn", q.DateOf("DateIn")), El(ns + "DateOut", q.DateOf("DateOut")),
            New XElement(ns + "SubQuotes", q.SubQuotes().Select(Function(n) UniqSubQuote(q, n, ns))),
            New XElement(ns + "Vehicle", El(sv + "Rego", q("Rego")), El(sv + "Make", q("Make")), El(sv + "Model", q("Model")), El(sv + "Series", q("Badge")),
                         El(sv + "BuildYear", q("Year")), El(sv + "Transmission", q("Transmission")), El(sv + "VIN", q("VIN")), El(sv + "Colour", q("Colour"))),
            New XElement(ns + "Customer", El(sv + "FirstName", q("FirstName")), El(sv + "LastName", q("LastName")), El(sv + "PhoneHome", q("PhoneHome")),
                         El(sv + "PhoneWork", q("PhoneWork")), El(sv + "Fax", q("Fax")), El(sv + "Mobile", q("Mobile")), El(sv + "Email", q("Email")),
                         New XElement(sv + "Address", El(sv + "Address1", q("Address1")), El(sv + "Address2", q("Address2")), El(sv + "Suburb", q("Suburb")),
                                      El(sv + "State", q("State")), El(sv + "PostCode", q("PostCode")))),
            New XElement(ns + "Insurer", El(ns + "InsurerName", q("Insurer")), El(ns + "AssessorName", q("Assessor")), El(ns + "AssessorPhone", q("AssessorPhone")),
                         El(ns + "AssessorMobile", q("AssessorMobile")), El(ns + "AssessorEmail", q("AssessorEmail"))))
    End Function

    ''' <summary>One sub-quote with its category totals. UNIQ's stages: a quote 30, a job in the
    ''' workshop 60, a finished job 90. The notes and images go with the quote itself (0).</summary>
    Private Function UniqSubQuote(ByVal q As Quote, ByVal n As Integer, ByVal ns As XNamespace) As XElement
        Dim iStage As Integer = If(q.Status = "open", 60, If(q.Status = "closed", 90, 30))
        Return New XElement(ns + "SubQuote",
            New XElement(ns + "SubQuoteNo", n), New XElement(ns + "IsAuthorised", q.Authorised.Contains(n)),
            New XElement(ns + "JobStage", iStage), New XElement(ns + "Stage", iStage),
            New XElement(ns + "RemoveReplaceTotal", q.Total("RR", n)), New XElement(ns + "RepairTotal", q.Total("RI", n)),
            New XElement(ns + "PaintTotal", q.Total("REF", n)), New XElement(ns + "CleanAndDetailTotal", q.Total("DC", n)),
            New XElement(ns + "PartsTotal", q.Total("PARTS", n)), New XElement(ns + "MechanicalTotal", q.Total("MEC", n)),
            New XElement(ns + "MiscTotal", q.Total("MISC", n)), New XElement(ns + "SubletTotal", q.Total("SUBLET", n)),
            New XElement(ns + "QuoteTotal", q.Total("", n)),
            New XElement(ns + "Remarks", If(n = 0, q.Notes, New List(Of Quote.QuoteNote)).Select(Function(x) New XElement(ns + "Remark",
                New XAttribute("Type", x.Kind & "Remark"), New XAttribute("ModifiedDate", x.Created), x.Text))),
            New XElement(ns + "ModifiedDate", q.Modified),
            New XElement(ns + "ImageIds", If(n = 0, q.Images, New List(Of String)).Select(Function(i) New XElement(ns + "ImageId",
                New XAttribute("ModifiedDate", q.Modified), Path.GetFileNameWithoutExtension(i)))))
    End Function

#End Region

#Region "ALLALIO"

    ''' <summary>GetQuoteDetails(modifiedDate): the workshop's quotes modified since then (all of them
    ''' for a nil date).</summary>
    Public Sub Allalio(ByVal ctx As HttpListenerContext, ByVal sCompany As String)
        Dim ns As XNamespace = "http://tempuri.org/"
        Dim dc As XNamespace = "http://schemas.datacontract.org/2004/07/ALLALIO.Framework.DataObject.QuoteAPI"
        Dim oEnvelope As XElement = Nothing
        Dim op As XElement = Operation(ctx, S11, oEnvelope)
        If op.Name.LocalName <> "GetQuoteDetails" Then
            ' The fault code follows WCF's ActionNotSupported, but the reason is this stub's own
            ' text. WCF's reason says the message cannot be processed because of a ContractFilter
            ' mismatch at the EndpointDispatcher.
            Fault(ctx, S11, "s", Nothing, New XElement("faultcode", New XAttribute(XNamespace.Xmlns + "a", "http://schemas.microsoft.com/ws/2005/05/addressing/none"), "a:ActionNotSupported"),
                  "The service has no operation " & op.Name.LocalName & ".")
            Return
        End If
        Dim sSince As String = Arg(op, "modifiedDate")
        Dim lQuotes As List(Of Quote) = Quote.Since(sCompany, If(sSince = "", Date.MinValue, Quote.ParseDate(sSince)))
        Send(ctx, S11, "s", Nothing, New XElement(ns + "GetQuoteDetailsResponse",
             New XElement(ns + "GetQuoteDetailsResult", New XAttribute(XNamespace.Xmlns + "a", dc), New XAttribute(XNamespace.Xmlns + "i", Xsi),
                          lQuotes.Select(Function(q) AllalioQuote(q, dc)))))
    End Sub

    ''' <summary>A QuoteDetail, members in the data contract's (alphabetical) order. A date in the past
    ''' is the car's actual arrival; the leaving date is actual once the job is closed.</summary>
    Private Function AllalioQuote(ByVal q As Quote, ByVal dc As XNamespace) As XElement
        Dim dIn As Date? = q.DateOf("DateIn")
        Dim dOut As Date? = q.DateOf("DateOut")
        Dim bIn As Boolean = dIn.HasValue AndAlso dIn.Value <= Now
        Dim bOut As Boolean = q.Status = "closed"
        Dim dCodes As New Dictionary(Of String, String) From {{"RR", "R & R"}, {"RI", "Repair"}, {"REF", "Paint"}, {"MEC", "Mech"}, {"MISC", "Misc"},
                                                              {"SUBLET", "Sublet"}, {"DC", "Detail"}, {"PARTS", "Parts"}}
        Return New XElement(dc + "QuoteDetail",
            El(dc + "ActualDateIn", If(bIn, dIn, Nothing)), El(dc + "ActualDateOut", If(bOut, dOut, Nothing)),
            El(dc + "Address1", q("Address1")), El(dc + "Address2", q("Address2")), El(dc + "AssessorEmail", q("AssessorEmail")),
            El(dc + "AssessorMobile", q("AssessorMobile")), El(dc + "AssessorName", q("Assessor")), El(dc + "AssessorPhone", q("AssessorPhone")),
            El(dc + "Badge", q("Badge")), El(dc + "BuildYear", q("Year")), El(dc + "City", q("Suburb")), El(dc + "ClaimNum", q("ClaimNo")),
            El(dc + "Colour", q("Colour")), El(dc + "Customer", q.Customer), El(dc + "Email", q("Email")), El(dc + "EstNum", q("EstNum")),
            El(dc + "Estimator", q("Estimator")), El(dc + "ExpectedDateIn", If(bIn, Nothing, dIn)), El(dc + "ExpectedDateOut", If(bOut, Nothing, dOut)),
            El(dc + "Fax", q("Fax")), El(dc + "Insurer", q("Insurer")), New XElement(dc + "IsAuthorized", q.Authorised.Contains(0)),
            El(dc + "JobNum", q.JobNum), New XElement(dc + "LoanCar", q.LoanCar), El(dc + "Mobile", q("Mobile")), El(dc + "Model", q("Model")),
            El(dc + "PhoneHome", q("PhoneHome")), El(dc + "PhoneWork", q("PhoneWork")), El(dc + "PostCode", q("PostCode")),
            New XElement(dc + "QuoteItemDetails", Quote.Categories.Where(Function(c) q.Total(c) > 0).Select(Function(c) New XElement(dc + "QuoteItemDetail",
                New XElement(dc + "Amount", q.Total(c)), New XElement(dc + "TaskCode", dCodes(c))))),
            New XElement(dc + "QuoteNotesDetails", q.Notes.Select(Function(x) New XElement(dc + "QuoteNotesDetail",
                New XElement(dc + "Category", Left(x.Kind, 1)), New XElement(dc + "Created", x.Created),
                New XElement(dc + "Details", New XAttribute(XNamespace.Xmlns + "b", Arrays), New XElement(Arrays + "string", x.Text)),
                New XElement(dc + "EstNum", q("EstNum"))))),
            El(dc + "Rego", q("Rego")), El(dc + "State", q("State")), El(dc + "Status", If(q.Status = "open", "O", If(q.Status = "closed", "C", "Q"))),
            New XElement(dc + "TotalAmt", q.Total("")), New XElement(dc + "TotalPartsAmt", q.Total("PARTS")),
            El(dc + "Transmission", q("Transmission")), El(dc + "VIN", q("VIN")), El(dc + "Vehicle", q("Make")))
    End Function

#End Region

#Region "JaldeVik"

    ''' <summary>Every call signs in with the WS-Security UsernameToken of a user of the company it
    ''' names; WSE refuses any other with a FailedAuthentication fault.</summary>
    Public Sub JaldeVik(ByVal ctx As HttpListenerContext)
        Dim ns As XNamespace = "http://tempuri.org/"
        Dim oEnvelope As XElement = Nothing
        Dim op As XElement = Operation(ctx, S11, oEnvelope)
        Dim oHeader As XElement = oEnvelope.Element(S11 + "Header")
        Dim sMessageID As String = oHeader?.Element(Wsa04 + "MessageID")?.Value
        Dim oToken As XElement = oHeader?.Element(Wsse + "Security")?.Element(Wsse + "UsernameToken")
        Dim sCompany As String = Arg(op, "CompanyID")
        ' The Password element's text is compared as it stands, and its Type is ignored. WSE 3
        ' also accepts a digested password, made from the password, nonce and creation time, and
        ' it checks the Security header's timestamp by default, which this stub does not.
        If oToken Is Nothing OrElse Not Quote.SignsIn(sCompany, oToken.Element(Wsse + "Username")?.Value, oToken.Element(Wsse + "Password")?.Value) Then
            Fault(ctx, S11, "soap", JaldeVikHeader("http://schemas.xmlsoap.org/ws/2004/08/addressing/fault", sMessageID),
                  New XElement("faultcode", New XAttribute(XNamespace.Xmlns + "wsse", Wsse), "wsse:FailedAuthentication"),
                  "The security token could not be authenticated or authorized")
            Return
        End If
        Dim sJob As String = Arg(op, "JobReference")
        Dim oQuote As Quote = Quote.All().FirstOrDefault(Function(q) q("Company") = sCompany AndAlso q("EstNum") = sJob)
        Dim lCounted As List(Of Integer) = If(oQuote Is Nothing, New List(Of Integer), oQuote.SubQuotes().Where(AddressOf oQuote.Counts).ToList())
        Dim oResult As XElement
        Select Case op.Name.LocalName
            Case "getModifiedJobList"
                ' From StartDate (dd/MM/yyyy HH:mm:ss) on; LastJobRef, when given, goes on after that job.
                Dim dStart As Date = Date.ParseExact(Arg(op, "StartDate"), "dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture)
                Dim sLast As String = Arg(op, "LastJobRef")
                oResult = New XElement(ns + "getModifiedJobListResult", Quote.Since(sCompany, dStart).Where(Function(q) sLast = "" OrElse String.CompareOrdinal(q("EstNum"), sLast) > 0).Select(Function(q) JaldeVikJob(q, ns)))
            Case "getQuoteList"
                ' The job's quote numbers, from 1: one version a step, the quote itself and then with each
                ' authorised additional; the last is the job's current quote (the client keeps the last).
                oResult = New XElement(ns + "getQuoteListResult", lCounted.Select(Function(x, i) New XElement(ns + "string", i + 1)))
            Case "getQuote"
                Dim n As Integer = CInt(Val(Arg(op, "QuoteNumber")))
                ' Nothing (no quote) for a number the job does not have.
                oResult = If(n < 1 OrElse n > lCounted.Count, Nothing, JaldeVikQuote(oQuote, lCounted.Take(n).ToList(), n, ns))
            Case Else
                ' ASMX gives this text for a SOAPAction it does not know, but here it is reached
                ' by an unknown body element. A known element sent under a wrong SOAPAction is
                ' still answered, unlike ASMX, which by default routes by SOAPAction.
                Fault(ctx, S11, "soap", Nothing, New XElement("faultcode", "soap:Client"), "Server did not recognize the value of HTTP Header SOAPAction: " & ctx.Request.Headers("SOAPAction") & ".")
                Return
        End Select
        Send(ctx, S11, "soap", JaldeVikHeader(ns.NamespaceName & op.Name.LocalName & "Response", sMessageID), New XElement(ns + (op.Name.LocalName & "Response"), oResult))
    End Sub

    ''' <summary>Quote number n with the lines of the sub-quotes it holds; the categories become JaldeVik's sections.</summary>
    Private Function JaldeVikQuote(ByVal q As Quote, ByVal lSubQuotes As List(Of Integer), ByVal n As Integer, ByVal ns As XNamespace) As XElement
        Dim dSections As New Dictionary(Of String, String) From {{"RR", "30"}, {"RI", "31"}, {"REF", "32"}, {"PARTS", "33"}, {"SUBLET", "34"}, {"MISC", "35"}, {"MEC", "36"}, {"DC", "37"}}
        Dim lItems As List(Of Quote.QuoteItem) = q.Items.Where(Function(x) lSubQuotes.Contains(x.SubQuote)).ToList()
        Return New XElement(ns + "getQuoteResult", New XElement(ns + "QuoteTotal", lItems.Sum(Function(x) x.Quantity * x.Rate)), New XElement(ns + "QuoteNumber", n),
            New XElement(ns + "JobReference", q("EstNum")), New XElement(ns + "CompanyID", q("Company")),
            New XElement(ns + "ListQuoteItems", lItems.Select(Function(x, i) New XElement(ns + "QuoteItem", New XElement(ns + "Section", dSections(x.Category)),
                New XElement(ns + "ItemCode", x.Category), New XElement(ns + "Quantity", x.Quantity), New XElement(ns + "QuoteNumber", n),
                New XElement(ns + "Rate", x.Rate), New XElement(ns + "LineNo", i + 1)))))
    End Function

    Private Function JaldeVikHeader(ByVal sAction As String, ByVal sMessageID As String) As Object()
        Return {New XElement(Wsa04 + "Action", sAction), New XElement(Wsa04 + "MessageID", "urn:uuid:" & Guid.NewGuid().ToString()), El(Wsa04 + "RelatesTo", sMessageID)}
    End Function

    ''' <summary>A Job. JobStatus: QUOTE (not yet a job), JOB, CLOSED; the vehicle's dates as en-US text.</summary>
    Private Function JaldeVikJob(ByVal q As Quote, ByVal ns As XNamespace) As XElement
        Dim dIn As Date? = q.DateOf("DateIn")
        Dim dOut As Date? = q.DateOf("DateOut")
        Return New XElement(ns + "Job",
            El(ns + "JobReference", q("EstNum")), El(ns + "JobStatus", If(q.Status = "open", "JOB", If(q.Status = "closed", "CLOSED", "QUOTE"))),
            El(ns + "Estimator", q("Estimator")),
            New XElement(ns + "OVehicle", El(ns + "VDateIn", If(dIn.HasValue, dIn.Value.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture), "")),
                         El(ns + "VDateOut", If(dOut.HasValue, dOut.Value.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture), "")),
                         El(ns + "Badge", q("Badge")), El(ns + "Colour", q("Colour")), El(ns + "DOM", q("Year")), El(ns + "Make", q("Make")),
                         El(ns + "Model", q("Model")), El(ns + "Rego", q("Rego")), El(ns + "Transmission", q("Transmission")), El(ns + "VinNumber", q("VIN"))),
            New XElement(ns + "OOwner", El(ns + "OwnerName", q.Customer), El(ns + "OwnerAddress", q("Address1")), El(ns + "OwnerMobile", q("Mobile")),
                         El(ns + "OwnerFax", q("Fax")), El(ns + "OwnerPhone", q("PhoneHome")), El(ns + "OwnerEmail", q("Email"))),
            New XElement(ns + "OInsurance", El(ns + "InsuranceName", q("Insurer")), El(ns + "InsuranceClaim", q("ClaimNo")), El(ns + "InsuranceAssessor", q("Assessor"))),
            New XElement(ns + "DateModified", q.Modified.ToString("dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture)))
    End Function

#End Region

End Module
