' Declares the client-side WCF contract for a remote SOAP service with two operations. One returns
' an array of Quote records and the other a single Image. Both send a company login id and
' password on every call, so the contract keeps no session between calls.
Namespace FQAPI
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute([Namespace]:="https://www.uniqms.com.au/", ConfigurationName:="FQAPI.IBririFenService")>  _
Public Interface IBririFenService
	
	''' <summary>
	''' Action and ReplyAction must match the server's strings exactly. lastModified is sent as a
	''' String, so its format is whatever the caller passes. SupportFaults lets SOAP faults be read
	''' through XmlSerializer.
	''' </summary>
	<System.ServiceModel.OperationContractAttribute(Action:="https://www.uniqms.com.au/IBririFenService/GetQuotes", ReplyAction:="https://www.uniqms.com.au/IBririFenService/GetQuotesResponse"),  _
	 System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
	Function GetQuotes(ByVal companyLoginId As String, ByVal password As String, ByVal lastModified As String) As Quote()
	
	<System.ServiceModel.OperationContractAttribute(Action:="https://www.uniqms.com.au/IBririFenService/GetImage", ReplyAction:="https://www.uniqms.com.au/IBririFenService/GetImageResponse"),  _
	 System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
	Function GetImage(ByVal companyLoginId As String, ByVal password As String, ByVal imageId As String) As Image
End Interface
End Namespace
