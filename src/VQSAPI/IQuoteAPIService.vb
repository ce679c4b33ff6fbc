' Declares the client-side WCF contract for a remote quote service with five operations. No
' Namespace is set and no XmlSerializerFormat is applied, so the default contract namespace and
' the DataContractSerializer are used. Every Action string must match the server's exactly.
Namespace VQSAPI
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute(ConfigurationName:="VQSAPI.IQuoteAPIService")>  _
Public Interface IQuoteAPIService

    ''' <summary>
    ''' modifiedDate is nullable, so Nothing can be sent in place of a date.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IQuoteAPIService/GetQuoteDetails", ReplyAction:="http://tempuri.org/IQuoteAPIService/GetQuoteDetailsResponse")>
    Function GetQuoteDetails(ByVal modifiedDate As Date?) As QuoteDetail()

    ''' <summary>
    ''' Both of these operations return a single String, so the caller must parse any structure
    ''' inside it.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IQuoteAPIService/GetEmployeeDetails", ReplyAction:="http://tempuri.org/IQuoteAPIService/GetEmployeeDetailsResponse")>
    Function GetEmployeeDetails(ByVal IsActiveRecord As Boolean) As String

    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IQuoteAPIService/GetScheduledTaskDetails", ReplyAction:="http://tempuri.org/IQuoteAPIService/GetScheduledTaskDetailsResponse")>
    Function GetScheduledTaskDetails() As String

    ''' <summary>
    ''' fromDate is nullable as well. IsAllQuotes and the session data travel with the date in one
    ''' request.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IQuoteAPIService/GetAllQuoteDetails", ReplyAction:="http://tempuri.org/IQuoteAPIService/GetAllQuoteDetailsResponse")>
    Function GetAllQuoteDetails(ByVal fromDate As Date?, ByVal IsAllQuotes As Boolean, ByVal userSessionData As UserSessionData) As QuoteDetailEx()

    ''' <summary>
    ''' The returned CreditInvoiceData is a new deserialized object, not the instance that was
    ''' passed in.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IQuoteAPIService/GetCreditInvoiceByCriteria1", ReplyAction:="http://tempuri.org/IQuoteAPIService/GetCreditInvoiceByCriteria1Response")>
    Function GetCreditInvoiceByCriteria1(ByVal creditInvoiceData As CreditInvoiceData, ByVal userSessionData As UserSessionData) As CreditInvoiceData

End Interface

End Namespace
