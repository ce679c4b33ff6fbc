' Holds the client side of a quote service. UserSessionData carries a user's session details as a
' data contract. QuoteAPIServiceClient forwards each IQuoteAPIService operation to the channel
' that its ClientBase base creates. Callers fill a UserSessionData and pass it, with the other
' arguments, to a client method. The arguments are serialized through their data members and the
' reply is deserialized into new result objects. The endpoint is fixed by the constructor used,
' before the first call opens the channel.
Namespace VQSAPI
    
    ''' <summary>
    ''' Serialized under the contract name UserSessionData in the stated schema namespace, so both
    ''' must stay as they are to match what the service sends and expects. Every setter calls
    ''' RaisePropertyChanged, which comes from the ALLALIODataObject base.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UserSessionData", [Namespace]:="http://schemas.datacontract.org/2004/07/ALLALIO.Framework.DataObject.Admin.Admin"),  _
     System.SerializableAttribute()>  _
    Public Class UserSessionData
        Inherits BririFen.VQSAPI.ALLALIODataObject
        
        ''' <summary>
        ''' Every backing field is marked OptionalField, so formatter-based deserialization of data
        ''' that lacks a field leaves it at its default instead of failing. The defaults are
        ''' Date.MinValue for dates, 0 for integers, False for the Boolean and Nothing for strings.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EndDateField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EndDateStringField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IPAddressField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LabourInField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LastAccessField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LastAccessStringField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MiscInField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PaintInField As String
        
        ''' <summary>
        ''' PartsDetail starts as False, so an object that never had it set still tells the service
        ''' False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartsDetailField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RoleIdField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StartDateField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StartDateStringField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserIdField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserNameField As String
        
        '''<summary>
        '''Gets or sets the EndDate.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EndDate() As Date
            Get
                Return Me.EndDateField
            End Get
            Set
                ' Value-type properties compare with Equals, so assigning the same date again
                ' stores nothing and raises no notification. Only a different value is stored and
                ' announced.
                If (Me.EndDateField.Equals(value) <> true) Then
                    Me.EndDateField = value
                    ' The name passed here is the property's own name, so renaming the property
                    ' means changing this string with it.
                    Me.RaisePropertyChanged("EndDate")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the EndDateString.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EndDateString() As String
            Get
                Return Me.EndDateStringField
            End Get
            Set
                ' String properties compare references, not contents. Setting Nothing over Nothing
                ' does nothing. A string with the same text but a separate instance, such as the
                ' same text read back from a text box, counts as a change and raises the
                ' notification again.
                If (Object.ReferenceEquals(Me.EndDateStringField, value) <> true) Then
                    Me.EndDateStringField = value
                    Me.RaisePropertyChanged("EndDateString")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the IPAddress.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IPAddress() As String
            Get
                Return Me.IPAddressField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IPAddressField, value) <> true) Then
                    Me.IPAddressField = value
                    Me.RaisePropertyChanged("IPAddress")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Id.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Id() As Integer
            Get
                Return Me.IdField
            End Get
            Set
                If (Me.IdField.Equals(value) <> true) Then
                    Me.IdField = value
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the LabourIn.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LabourIn() As String
            Get
                Return Me.LabourInField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LabourInField, value) <> true) Then
                    Me.LabourInField = value
                    Me.RaisePropertyChanged("LabourIn")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the LastAccess.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LastAccess() As Date
            Get
                Return Me.LastAccessField
            End Get
            Set
                If (Me.LastAccessField.Equals(value) <> true) Then
                    Me.LastAccessField = value
                    Me.RaisePropertyChanged("LastAccess")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the LastAccessString.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LastAccessString() As String
            Get
                Return Me.LastAccessStringField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LastAccessStringField, value) <> true) Then
                    Me.LastAccessStringField = value
                    Me.RaisePropertyChanged("LastAccessString")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the MiscIn.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MiscIn() As String
            Get
                Return Me.MiscInField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MiscInField, value) <> true) Then
                    Me.MiscInField = value
                    Me.RaisePropertyChanged("MiscIn")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the PaintIn.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PaintIn() As String
            Get
                Return Me.PaintInField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PaintInField, value) <> true) Then
                    Me.PaintInField = value
                    Me.RaisePropertyChanged("PaintIn")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the PartsDetail.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PartsDetail() As Boolean
            Get
                Return Me.PartsDetailField
            End Get
            Set
                If (Me.PartsDetailField.Equals(value) <> true) Then
                    Me.PartsDetailField = value
                    Me.RaisePropertyChanged("PartsDetail")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the RoleId.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RoleId() As Integer
            Get
                Return Me.RoleIdField
            End Get
            Set
                If (Me.RoleIdField.Equals(value) <> true) Then
                    Me.RoleIdField = value
                    Me.RaisePropertyChanged("RoleId")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the StartDate.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StartDate() As Date
            Get
                Return Me.StartDateField
            End Get
            Set
                If (Me.StartDateField.Equals(value) <> true) Then
                    Me.StartDateField = value
                    Me.RaisePropertyChanged("StartDate")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the StartDateString.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StartDateString() As String
            Get
                Return Me.StartDateStringField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StartDateStringField, value) <> true) Then
                    Me.StartDateStringField = value
                    Me.RaisePropertyChanged("StartDateString")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the UserId.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserId() As Integer
            Get
                Return Me.UserIdField
            End Get
            Set
                If (Me.UserIdField.Equals(value) <> true) Then
                    Me.UserIdField = value
                    Me.RaisePropertyChanged("UserId")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the UserName.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserName() As String
            Get
                Return Me.UserNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UserNameField, value) <> true) Then
                    Me.UserNameField = value
                    Me.RaisePropertyChanged("UserName")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Proxy for IQuoteAPIService. It inherits channel handling from ClientBase and implements the
    ''' same interface, so code written against IQuoteAPIService can take this client.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class QuoteAPIServiceClient
        Inherits System.ServiceModel.ClientBase(Of BririFen.VQSAPI.IQuoteAPIService)
        Implements BririFen.VQSAPI.IQuoteAPIService
        
        ''' <summary>
        ''' Uses the single endpoint configured for the IQuoteAPIService contract. If there is none,
        ''' or more than one, ClientBase throws because it cannot choose.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the configured endpoint with this name, so one configuration can hold several
        ''' endpoints for the same contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes the binding and settings from the named endpoint but sends to remoteAddress
        ''' instead of the configured address. The string is turned into an endpoint address.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration entry, because the given binding and address are used directly.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        Public Function GetQuoteDetails(ByVal modifiedDate As Date?) As BririFen.VQSAPI.QuoteDetail() Implements BririFen.VQSAPI.IQuoteAPIService.GetQuoteDetails
            ' Each operation forwards to MyBase.Channel, which ClientBase creates on first use. A
            ' communication error can leave that channel faulted, and later calls on this instance
            ' then fail until a new client is made. modifiedDate may be Nothing, which goes out as
            ' a null value.
            Return MyBase.Channel.GetQuoteDetails(modifiedDate)
        End Function
        
        Public Function GetEmployeeDetails(ByVal IsActiveRecord As Boolean) As String Implements BririFen.VQSAPI.IQuoteAPIService.GetEmployeeDetails
            ' The employee and scheduled-task operations return plain strings, so the proxy does
            ' no parsing of them. Any format inside the text is between the service and the
            ' caller.
            Return MyBase.Channel.GetEmployeeDetails(IsActiveRecord)
        End Function
        
        Public Function GetScheduledTaskDetails() As String Implements BririFen.VQSAPI.IQuoteAPIService.GetScheduledTaskDetails
            Return MyBase.Channel.GetScheduledTaskDetails()
        End Function
        
        Public Function GetAllQuoteDetails(ByVal fromDate As Date?, ByVal IsAllQuotes As Boolean, ByVal userSessionData As BririFen.VQSAPI.UserSessionData) As BririFen.VQSAPI.QuoteDetailEx() Implements BririFen.VQSAPI.IQuoteAPIService.GetAllQuoteDetails
            ' userSessionData is sent through the data members of UserSessionData, so only
            ' properties marked as data members reach the service. Changes the service makes to it
            ' are not copied back into the caller's object.
            Return MyBase.Channel.GetAllQuoteDetails(fromDate, IsAllQuotes, userSessionData)
        End Function
        
        Public Function GetCreditInvoiceByCriteria1(ByVal creditInvoiceData As BririFen.VQSAPI.CreditInvoiceData, ByVal userSessionData As BririFen.VQSAPI.UserSessionData) As BririFen.VQSAPI.CreditInvoiceData Implements BririFen.VQSAPI.IQuoteAPIService.GetCreditInvoiceByCriteria1
            ' The returned CreditInvoiceData is a new object built from the reply, not the
            ' creditInvoiceData that was passed in. Callers must read the return value to see the
            ' results.
            Return MyBase.Channel.GetCreditInvoiceByCriteria1(creditInvoiceData, userSessionData)
        End Function
    End Class
End Namespace
