' Wraps a remote SOAP web service that creates jobs and reads back jobs, job lists, quote lists,
' single quotes and invoice lists, and declares the XML-serialized data classes those calls carry.
' Each remote operation on Service has a blocking method that returns the first element of the
' decoded reply. It also has a pair of Async overloads that start the same call and later raise a
' matching Completed event from a per-operation callback. Job is the main payload: it nests a
' Vehicle, an Owner and an Insurance. Quote holds an array of QuoteItem lines, and Invoice stands
' alone. The endpoint address is read from application settings at construction. A private flag,
' shared by the constructor and the Url and UseDefaultCredentials properties, decides whether the
' process's default credentials are switched off when the address moves away from localhost.
Namespace JALDEVIKAPI
    
    ''' <summary>
    ''' Client proxy for the service binding. It inherits WebServicesClientProtocol, so every call
    ''' goes through the base class's Invoke or InvokeAsync. Those methods serialize the argument
    ''' array into a document/literal wrapped request and decode the reply. One instance holds one
    ''' endpoint URL and one credential setting.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class Service
        Inherits Microsoft.Web.Services3.WebServicesClientProtocol
        
        ''' <summary>
        ''' One completion delegate per operation, created on the first async call and reused
        ''' afterwards. The base class invokes it with an InvokeCompletedEventArgs through the
        ''' synchronization context captured when the call started, so in a UI application each
        ''' Completed event fires on the thread that began the call.
        ''' </summary>
        Private createJobOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getJobDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getModifiedJobListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getQuoteListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getInvoiceListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getQuoteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Becomes True once the caller assigns UseDefaultCredentials, or when the endpoint was not
        ''' local at construction. While it stays False, the Url setter may switch default
        ''' credentials back off when the address leaves localhost.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings, so pointing the proxy at another
            ' server is a configuration change. Because this assigns through the shadowed Url
            ' property, the credential rule in its setter runs here too.
            Me.Url = My.MySettings.Default.BririFen_JALDEVIKAPI_Service
            ' A local endpoint gets default credentials automatically.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowed property, whose setter sets the flag
                ' to True. The next line must therefore follow it, to reset the flag to False so
                ' the choice counts as automatic rather than the caller's. If the two lines were
                ' swapped, the flag would stay True and a later move to a remote URL would keep
                ' the default credentials on.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag starts True, so later Url changes never alter
                ' whatever credential setting the base class or the caller holds.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base property, so the credential rule applies only when the URL is set
        ''' through a Service-typed reference. Setting it through a base-class reference skips the
        ''' rule.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so the flag stays False. Going through
                    ' Me.UseDefaultCredentials would record this automatic change as an explicit
                    ' choice.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even of the current value, counts as explicit and freezes the credential
        ''' setting against later Url changes.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is stored before the flag is set; both writes happen on every
                ' assignment.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised once per finished async call of its operation. It carries
        ''' the decoded results, any error, the cancellation state and the caller's userState. If no
        ''' handler is attached, the outcome of the call is dropped.
        ''' </summary>
        Public Event createJobCompleted As createJobCompletedEventHandler
        
        Public Event getJobDataCompleted As getJobDataCompletedEventHandler
        
        Public Event getModifiedJobListCompleted As getModifiedJobListCompletedEventHandler
        
        Public Event getQuoteListCompleted As getQuoteListCompletedEventHandler
        
        Public Event getInvoiceListCompleted As getInvoiceListCompletedEventHandler
        
        Public Event getQuoteCompleted As getQuoteCompletedEventHandler
        
        ''' <summary>
        ''' Blocking call that sends a Job together with company and user identifiers and returns
        ''' the single string in the reply. A SOAP fault or a transport failure surfaces as an
        ''' exception thrown out of Invoke, not as a return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/createJob", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function createJob(ByVal jobObj As Job, ByVal CompanyID As String, ByVal UserID As String) As String
            ' Lists the values in the same order as this method's parameters, because the base
            ' class maps them by position onto the parameter elements of the operation named by
            ' the first argument.
            Dim results() As Object = Me.Invoke("createJob", New Object() {jobObj, CompanyID, UserID})
            ' The wrapped reply decodes to one return value, held at index 0.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passing Nothing as userState lets several such calls run at once, but then none of them
        ''' can be singled out by CancelAsync.
        ''' </summary>
        Public Overloads Sub createJobAsync(ByVal jobObj As Job, ByVal CompanyID As String, ByVal UserID As String)
            Me.createJobAsync(jobObj, CompanyID, UserID, Nothing)
        End Sub
        
        Public Overloads Sub createJobAsync(ByVal jobObj As Job, ByVal CompanyID As String, ByVal UserID As String, ByVal userState As Object)
            ' Lazy creation: if two threads both see Nothing here, each builds an equivalent
            ' delegate, so the race is harmless.
            If (Me.createJobOperationCompleted Is Nothing) Then
                Me.createJobOperationCompleted = AddressOf Me.OncreateJobOperationCompleted
            End If
            ' Returns at once; the outcome arrives later through OncreateJobOperationCompleted. A
            ' non-Nothing userState must differ from every call still pending on this instance,
            ' because the base class tracks pending calls by that object and throws
            ' ArgumentException on a duplicate.
            Me.InvokeAsync("createJob", New Object() {jobObj, CompanyID, UserID}, Me.createJobOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' createJobCompletedEvent is the hidden backing field Visual Basic creates for the event.
        ''' Testing it first avoids the cast and the event-args allocation when nobody is listening.
        ''' </summary>
        Private Sub OncreateJobOperationCompleted(ByVal arg As Object)
            If (Not (Me.createJobCompletedEvent) Is Nothing) Then
                ' The base class always passes an InvokeCompletedEventArgs here. Its four values
                ' are copied unchanged into the operation-specific args that handlers receive.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent createJobCompleted(Me, New createJobCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches one Job by company ID and reference string. The nested Vehicle, Owner and
        ''' Insurance are built from the reply, and any element missing from it stays Nothing or
        ''' default on the client object.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getJobData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getJobData(ByVal CompanyID As String, ByVal OurReference As String) As Job
            ' The order matches the parameter list, as in createJob.
            Dim results() As Object = Me.Invoke("getJobData", New Object() {CompanyID, OurReference})
            Return CType(results(0),Job)
        End Function
        
        Public Overloads Sub getJobDataAsync(ByVal CompanyID As String, ByVal OurReference As String)
            Me.getJobDataAsync(CompanyID, OurReference, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same async pattern as createJobAsync; a userState must again be unique among this
        ''' instance's pending calls.
        ''' </summary>
        Public Overloads Sub getJobDataAsync(ByVal CompanyID As String, ByVal OurReference As String, ByVal userState As Object)
            If (Me.getJobDataOperationCompleted Is Nothing) Then
                Me.getJobDataOperationCompleted = AddressOf Me.OngetJobDataOperationCompleted
            End If
            Me.InvokeAsync("getJobData", New Object() {CompanyID, OurReference}, Me.getJobDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises getJobDataCompleted only if a handler is attached; the reply Job travels inside
        ''' the copied Results array.
        ''' </summary>
        Private Sub OngetJobDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.getJobDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getJobDataCompleted(Me, New getJobDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' StartDate and LastJobRef are passed as plain strings, so this client neither formats nor
        ''' checks them. The reply is a Job array, which XmlSerializer decodes as Nothing when the
        ''' element is absent and as a zero-length array when it is present but empty, so callers
        ''' should check both.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getModifiedJobList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getModifiedJobList(ByVal CompanyID As String, ByVal StartDate As String, ByVal LastJobRef As String) As Job()
            ' The three values follow the parameter order exactly, as the positional mapping in
            ' Invoke requires.
            Dim results() As Object = Me.Invoke("getModifiedJobList", New Object() {CompanyID, StartDate, LastJobRef})
            Return CType(results(0),Job())
        End Function
        
        Public Overloads Sub getModifiedJobListAsync(ByVal CompanyID As String, ByVal StartDate As String, ByVal LastJobRef As String)
            Me.getModifiedJobListAsync(CompanyID, StartDate, LastJobRef, Nothing)
        End Sub
        
        ''' <summary>
        ''' Each list request can be tagged with its own userState so handlers can tell overlapping
        ''' replies apart.
        ''' </summary>
        Public Overloads Sub getModifiedJobListAsync(ByVal CompanyID As String, ByVal StartDate As String, ByVal LastJobRef As String, ByVal userState As Object)
            If (Me.getModifiedJobListOperationCompleted Is Nothing) Then
                Me.getModifiedJobListOperationCompleted = AddressOf Me.OngetModifiedJobListOperationCompleted
            End If
            Me.InvokeAsync("getModifiedJobList", New Object() {CompanyID, StartDate, LastJobRef}, Me.getModifiedJobListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handlers read the Job array from the event args only after checking Error and Cancelled,
        ''' since a failed call carries the exception instead.
        ''' </summary>
        Private Sub OngetModifiedJobListOperationCompleted(ByVal arg As Object)
            If (Not (Me.getModifiedJobListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getModifiedJobListCompleted(Me, New getModifiedJobListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a String array keyed by company and job reference. As with the other array
        ''' replies, the result can be Nothing or empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getQuoteList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getQuoteList(ByVal CompanyID As String, ByVal JobReference As String) As String()
            Dim results() As Object = Me.Invoke("getQuoteList", New Object() {CompanyID, JobReference})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub getQuoteListAsync(ByVal CompanyID As String, ByVal JobReference As String)
            Me.getQuoteListAsync(CompanyID, JobReference, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy-delegate and unique-userState rules as the other Async overloads.
        ''' </summary>
        Public Overloads Sub getQuoteListAsync(ByVal CompanyID As String, ByVal JobReference As String, ByVal userState As Object)
            If (Me.getQuoteListOperationCompleted Is Nothing) Then
                Me.getQuoteListOperationCompleted = AddressOf Me.OngetQuoteListOperationCompleted
            End If
            Me.InvokeAsync("getQuoteList", New Object() {CompanyID, JobReference}, Me.getQuoteListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises getQuoteListCompleted with the copied completion data; if no handler is attached,
        ''' the call ends silently.
        ''' </summary>
        Private Sub OngetQuoteListOperationCompleted(ByVal arg As Object)
            If (Not (Me.getQuoteListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getQuoteListCompleted(Me, New getQuoteListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns an array of Invoice objects for one job. Each element is built from the reply,
        ''' and any numeric field the reply omits stays at 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getInvoiceList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getInvoiceList(ByVal CompanyID As String, ByVal JobReference As String) As Invoice()
            Dim results() As Object = Me.Invoke("getInvoiceList", New Object() {CompanyID, JobReference})
            Return CType(results(0),Invoice())
        End Function
        
        Public Overloads Sub getInvoiceListAsync(ByVal CompanyID As String, ByVal JobReference As String)
            Me.getInvoiceListAsync(CompanyID, JobReference, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same async pattern; the delegate field for this operation is created only on first use.
        ''' </summary>
        Public Overloads Sub getInvoiceListAsync(ByVal CompanyID As String, ByVal JobReference As String, ByVal userState As Object)
            If (Me.getInvoiceListOperationCompleted Is Nothing) Then
                Me.getInvoiceListOperationCompleted = AddressOf Me.OngetInvoiceListOperationCompleted
            End If
            Me.InvokeAsync("getInvoiceList", New Object() {CompanyID, JobReference}, Me.getInvoiceListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards completion of getInvoiceList to its event; an error is carried inside the args
        ''' rather than thrown here.
        ''' </summary>
        Private Sub OngetInvoiceListOperationCompleted(ByVal arg As Object)
            If (Not (Me.getInvoiceListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getInvoiceListCompleted(Me, New getInvoiceListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches one Quote by three identifiers. The CompanyID, JobReference and QuoteNumber on
        ''' the returned object are decoded from the reply, not copied from these arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getQuote", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getQuote(ByVal CompanyID As String, ByVal JobReference As String, ByVal QuoteNumber As String) As Quote
            Dim results() As Object = Me.Invoke("getQuote", New Object() {CompanyID, JobReference, QuoteNumber})
            Return CType(results(0),Quote)
        End Function
        
        Public Overloads Sub getQuoteAsync(ByVal CompanyID As String, ByVal JobReference As String, ByVal QuoteNumber As String)
            Me.getQuoteAsync(CompanyID, JobReference, QuoteNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' The four-argument overload is the one the three-argument overload delegates to, passing
        ''' Nothing as userState.
        ''' </summary>
        Public Overloads Sub getQuoteAsync(ByVal CompanyID As String, ByVal JobReference As String, ByVal QuoteNumber As String, ByVal userState As Object)
            If (Me.getQuoteOperationCompleted Is Nothing) Then
                Me.getQuoteOperationCompleted = AddressOf Me.OngetQuoteOperationCompleted
            End If
            Me.InvokeAsync("getQuote", New Object() {CompanyID, JobReference, QuoteNumber}, Me.getQuoteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises getQuoteCompleted; the Quote, with its item array, travels in the copied Results.
        ''' </summary>
        Private Sub OngetQuoteOperationCompleted(ByVal arg As Object)
            If (Not (Me.getQuoteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getQuoteCompleted(Me, New getQuoteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which looks up the pending async call by the same userState
        ''' object that was passed to an Async overload. Calls started without a state cannot be
        ''' targeted this way.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL counts as local: it must name the host localhost and use a port of
        ''' 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and the empty string both count as not local, so the constructor and setter
            ' can call this before any URL is set.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw UriFormatException,
            ' which then propagates out of the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Job payload sent by createJob and returned by getJobData and getModifiedJobList.
    ''' XmlSerializer writes the public read/write properties in the XML namespace named above, so a
    ''' private field without a property never reaches the wire.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Job
        
        ''' <summary>
        ''' Every scalar field of Job is a String, including the dates and identifiers, so no
        ''' parsing or range check happens in this class.
        ''' </summary>
        Private quoteCommentField As String
        
        Private jobReferenceField As String
        
        Private jobStatusField As String
        
        Private estimatorField As String
        
        ''' <summary>
        ''' The three nested objects start as Nothing. XmlSerializer leaves a Nothing member out of
        ''' the request, so a Job sent without them carries no vehicle, owner or insurance elements.
        ''' </summary>
        Private oVehicleField As Vehicle
        
        Private oOwnerField As Owner
        
        Private oInsuranceField As Insurance
        
        Private messageField As String
        
        Private jobIDField As String
        
        ''' <summary>
        ''' Both date fields are held as text. Comparing them orders them by character, which
        ''' matches time order only when the text format happens to sort that way.
        ''' </summary>
        Private dateCreatedField As String
        
        Private dateModifiedField As String
        
        Public Property QuoteComment() As String
            Get
                Return Me.quoteCommentField
            End Get
            Set
                Me.quoteCommentField = value
            End Set
        End Property
        
        Public Property JobReference() As String
            Get
                Return Me.jobReferenceField
            End Get
            Set
                Me.jobReferenceField = value
            End Set
        End Property
        
        Public Property JobStatus() As String
            Get
                Return Me.jobStatusField
            End Get
            Set
                Me.jobStatusField = value
            End Set
        End Property
        
        Public Property Estimator() As String
            Get
                Return Me.estimatorField
            End Get
            Set
                Me.estimatorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain getter and setter: the Vehicle object is shared by reference, so changes made
        ''' through it after assignment show up in this Job.
        ''' </summary>
        Public Property OVehicle() As Vehicle
            Get
                Return Me.oVehicleField
            End Get
            Set
                Me.oVehicleField = value
            End Set
        End Property
        
        Public Property OOwner() As Owner
            Get
                Return Me.oOwnerField
            End Get
            Set
                Me.oOwnerField = value
            End Set
        End Property
        
        Public Property OInsurance() As Insurance
            Get
                Return Me.oInsuranceField
            End Get
            Set
                Me.oInsuranceField = value
            End Set
        End Property
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        Public Property JobID() As String
            Get
                Return Me.jobIDField
            End Get
            Set
                Me.jobIDField = value
            End Set
        End Property
        
        Public Property DateCreated() As String
            Get
                Return Me.dateCreatedField
            End Get
            Set
                Me.dateCreatedField = value
            End Set
        End Property
        
        Public Property DateModified() As String
            Get
                Return Me.dateModifiedField
            End Get
            Set
                Me.dateModifiedField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Vehicle details nested inside a Job. All fourteen properties are String, including odometer,
    ''' dates and identifiers, so any numeric or date conversion is up to the code that reads them.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Vehicle
        
        ''' <summary>
        ''' Each field defaults to Nothing and is omitted from serialized XML until set.
        ''' </summary>
        Private vDateInField As String
        
        Private vRepairerField As String
        
        Private vDateOutField As String
        
        Private badgeField As String
        
        Private bodyField As String
        
        Private colourField As String
        
        Private dOMField As String
        
        Private makeField As String
        
        Private modelField As String
        
        Private odometerField As String
        
        Private regoField As String
        
        Private seriesField As String
        
        Private transmissionField As String
        
        Private vinNumberField As String
        
        Public Property VDateIn() As String
            Get
                Return Me.vDateInField
            End Get
            Set
                Me.vDateInField = value
            End Set
        End Property
        
        Public Property VRepairer() As String
            Get
                Return Me.vRepairerField
            End Get
            Set
                Me.vRepairerField = value
            End Set
        End Property
        
        Public Property VDateOut() As String
            Get
                Return Me.vDateOutField
            End Get
            Set
                Me.vDateOutField = value
            End Set
        End Property
        
        Public Property Badge() As String
            Get
                Return Me.badgeField
            End Get
            Set
                Me.badgeField = value
            End Set
        End Property
        
        Public Property Body() As String
            Get
                Return Me.bodyField
            End Get
            Set
                Me.bodyField = value
            End Set
        End Property
        
        Public Property Colour() As String
            Get
                Return Me.colourField
            End Get
            Set
                Me.colourField = value
            End Set
        End Property
        
        Public Property DOM() As String
            Get
                Return Me.dOMField
            End Get
            Set
                Me.dOMField = value
            End Set
        End Property
        
        Public Property Make() As String
            Get
                Return Me.makeField
            End Get
            Set
                Me.makeField = value
            End Set
        End Property
        
        Public Property Model() As String
            Get
                Return Me.modelField
            End Get
            Set
                Me.modelField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Odometer is text, so converting it to a number needs a parse that can fail.
        ''' </summary>
        Public Property Odometer() As String
            Get
                Return Me.odometerField
            End Get
            Set
                Me.odometerField = value
            End Set
        End Property
        
        Public Property Rego() As String
            Get
                Return Me.regoField
            End Get
            Set
                Me.regoField = value
            End Set
        End Property
        
        Public Property Series() As String
            Get
                Return Me.seriesField
            End Get
            Set
                Me.seriesField = value
            End Set
        End Property
        
        Public Property Transmission() As String
            Get
                Return Me.transmissionField
            End Get
            Set
                Me.transmissionField = value
            End Set
        End Property
        
        Public Property VinNumber() As String
            Get
                Return Me.vinNumberField
            End Get
            Set
                Me.vinNumberField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One line of a Quote. Quantity, Rate and Markup are Doubles and the rest are Strings; nothing
    ''' in this class combines the numbers into a line amount.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class QuoteItem
        
        Private commentField As String
        
        Private sectionField As String
        
        Private itemCodeField As String
        
        ''' <summary>
        ''' Double fields are value types. They default to 0 and are always written out, so an unset
        ''' value cannot be told apart from an explicit 0 in the XML.
        ''' </summary>
        Private quantityField As Double
        
        ''' <summary>
        ''' Each item carries its own QuoteNumber, independent of the QuoteNumber on the Quote that
        ''' holds it; nothing here keeps the two in step.
        ''' </summary>
        Private quoteNumberField As String
        
        Private rateField As Double
        
        Private lineNoField As String
        
        Private partNoField As String
        
        Private partStatusField As String
        
        Private markupField As Double
        
        Public Property Comment() As String
            Get
                Return Me.commentField
            End Get
            Set
                Me.commentField = value
            End Set
        End Property
        
        Public Property Section() As String
            Get
                Return Me.sectionField
            End Get
            Set
                Me.sectionField = value
            End Set
        End Property
        
        Public Property ItemCode() As String
            Get
                Return Me.itemCodeField
            End Get
            Set
                Me.itemCodeField = value
            End Set
        End Property
        
        Public Property Quantity() As Double
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property
        
        Public Property QuoteNumber() As String
            Get
                Return Me.quoteNumberField
            End Get
            Set
                Me.quoteNumberField = value
            End Set
        End Property
        
        Public Property Rate() As Double
            Get
                Return Me.rateField
            End Get
            Set
                Me.rateField = value
            End Set
        End Property
        
        Public Property LineNo() As String
            Get
                Return Me.lineNoField
            End Get
            Set
                Me.lineNoField = value
            End Set
        End Property
        
        Public Property PartNo() As String
            Get
                Return Me.partNoField
            End Get
            Set
                Me.partNoField = value
            End Set
        End Property
        
        Public Property PartStatus() As String
            Get
                Return Me.partStatusField
            End Get
            Set
                Me.partStatusField = value
            End Set
        End Property
        
        Public Property Markup() As Double
            Get
                Return Me.markupField
            End Get
            Set
                Me.markupField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Quote returned by getQuote. QuoteTotal is a stored value rather than one computed from
    ''' ListQuoteItems, so the two agree only as far as the reply made them agree.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Quote
        
        Private messageField As String
        
        ''' <summary>
        ''' Like the other Doubles in this file, QuoteTotal defaults to 0 and is always serialized.
        ''' </summary>
        Private quoteTotalField As Double
        
        Private quoteNumberField As String
        
        Private jobReferenceField As String
        
        Private companyIDField As String
        
        ''' <summary>
        ''' The item array is Nothing until set or decoded, and stays Nothing if the reply omits it.
        ''' Callers that loop over items should check for Nothing first.
        ''' </summary>
        Private listQuoteItemsField() As QuoteItem
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        Public Property QuoteTotal() As Double
            Get
                Return Me.quoteTotalField
            End Get
            Set
                Me.quoteTotalField = value
            End Set
        End Property
        
        Public Property QuoteNumber() As String
            Get
                Return Me.quoteNumberField
            End Get
            Set
                Me.quoteNumberField = value
            End Set
        End Property
        
        Public Property JobReference() As String
            Get
                Return Me.jobReferenceField
            End Get
            Set
                Me.jobReferenceField = value
            End Set
        End Property
        
        Public Property CompanyID() As String
            Get
                Return Me.companyIDField
            End Get
            Set
                Me.companyIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the stored array itself, so changing its elements changes the Quote.
        ''' </summary>
        Public Property ListQuoteItems() As QuoteItem()
            Get
                Return Me.listQuoteItemsField
            End Get
            Set
                Me.listQuoteItemsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Invoice entries returned by getInvoiceList. Two Integer fields and two Double fields sit
    ''' alongside text identifiers and dates. Nothing in this class relates Amount to AmountGST or
    ''' checks either one.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Invoice
        
        Private invoiceIDField As String
        
        Private dateCreatedField As String
        
        Private dateModifiedField As String
        
        ''' <summary>
        ''' InvoiceNumber and InvoiceType are Integers, so they default to 0 and are always
        ''' serialized.
        ''' </summary>
        Private invoiceNumberField As Integer
        
        Private invoiceTypeField As Integer
        
        ''' <summary>
        ''' DatePaid is text. Whether it is set is shown only by its content, since this class has
        ''' no separate paid flag.
        ''' </summary>
        Private datePaidField As String
        
        ''' <summary>
        ''' Amount and AmountGST are binary floating-point values, so sums across many invoices can
        ''' show small rounding differences.
        ''' </summary>
        Private amountField As Double
        
        Private amountGSTField As Double
        
        Public Property InvoiceID() As String
            Get
                Return Me.invoiceIDField
            End Get
            Set
                Me.invoiceIDField = value
            End Set
        End Property
        
        Public Property DateCreated() As String
            Get
                Return Me.dateCreatedField
            End Get
            Set
                Me.dateCreatedField = value
            End Set
        End Property
        
        Public Property DateModified() As String
            Get
                Return Me.dateModifiedField
            End Get
            Set
                Me.dateModifiedField = value
            End Set
        End Property
        
        Public Property InvoiceNumber() As Integer
            Get
                Return Me.invoiceNumberField
            End Get
            Set
                Me.invoiceNumberField = value
            End Set
        End Property
        
        Public Property InvoiceType() As Integer
            Get
                Return Me.invoiceTypeField
            End Get
            Set
                Me.invoiceTypeField = value
            End Set
        End Property
        
        Public Property DatePaid() As String
            Get
                Return Me.datePaidField
            End Get
            Set
                Me.datePaidField = value
            End Set
        End Property
        
        Public Property Amount() As Double
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        Public Property AmountGST() As Double
            Get
                Return Me.amountGSTField
            End Get
            Set
                Me.amountGSTField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Insurance details nested inside a Job. All ten properties are String, including excess,
    ''' contribution, discount and date values, so numeric and date conversions are left to the
    ''' reading code.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Insurance
        
        Private insuranceNameField As String
        
        Private insuranceAddressField As String
        
        Private insuranceABNField As String
        
        Private insuranceEmailField As String
        
        Private insuranceClaimField As String
        
        Private insuranceAssessorField As String
        
        Private insuranceDateField As String
        
        ''' <summary>
        ''' Excess, contribution and discount are held as text, so converting them depends on the
        ''' culture's decimal and currency formatting.
        ''' </summary>
        Private insuranceExcessField As String
        
        Private insuranceContributionField As String
        
        Private insuranceDiscountField As String
        
        Public Property InsuranceName() As String
            Get
                Return Me.insuranceNameField
            End Get
            Set
                Me.insuranceNameField = value
            End Set
        End Property
        
        Public Property InsuranceAddress() As String
            Get
                Return Me.insuranceAddressField
            End Get
            Set
                Me.insuranceAddressField = value
            End Set
        End Property
        
        Public Property InsuranceABN() As String
            Get
                Return Me.insuranceABNField
            End Get
            Set
                Me.insuranceABNField = value
            End Set
        End Property
        
        Public Property InsuranceEmail() As String
            Get
                Return Me.insuranceEmailField
            End Get
            Set
                Me.insuranceEmailField = value
            End Set
        End Property
        
        Public Property InsuranceClaim() As String
            Get
                Return Me.insuranceClaimField
            End Get
            Set
                Me.insuranceClaimField = value
            End Set
        End Property
        
        Public Property InsuranceAssessor() As String
            Get
                Return Me.insuranceAssessorField
            End Get
            Set
                Me.insuranceAssessorField = value
            End Set
        End Property
        
        Public Property InsuranceDate() As String
            Get
                Return Me.insuranceDateField
            End Get
            Set
                Me.insuranceDateField = value
            End Set
        End Property
        
        Public Property InsuranceExcess() As String
            Get
                Return Me.insuranceExcessField
            End Get
            Set
                Me.insuranceExcessField = value
            End Set
        End Property
        
        Public Property InsuranceContribution() As String
            Get
                Return Me.insuranceContributionField
            End Get
            Set
                Me.insuranceContributionField = value
            End Set
        End Property
        
        Public Property InsuranceDiscount() As String
            Get
                Return Me.insuranceDiscountField
            End Get
            Set
                Me.insuranceDiscountField = value
            End Set
        End Property
    End Class
    
End Namespace
