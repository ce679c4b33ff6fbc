' Replaces Web Services Enhancements 3.0 (Microsoft.Web.Services3.dll): PLAIN STAND-IN over
' System.Web.Services' SOAP client. WebServicesClientProtocol is a SoapHttpClientProtocol: each call is
' built and sent by it. The credential and policy the program sets are carried in the SOAP header of
' every request, as WSE writes them: RequireActionHeaderAssertion adds the WS-Addressing headers
' (Action, MessageID, ReplyTo, To) and UsernameOverTransportAssertion adds a WS-Security header with a
' Timestamp and the UsernameToken. Replies are read as SoapHttpClientProtocol reads them; their
' security headers are not checked. Only the members the program calls are here.

Imports System.IO
Imports System.Net
Imports System.Web.Services.Protocols
Imports System.Xml
Imports Microsoft.Web.Services3.Addressing
Imports Microsoft.Web.Services3.Design
Imports Microsoft.Web.Services3.Messaging
Imports Microsoft.Web.Services3.Security.Tokens

Namespace Microsoft.Web.Services3

    Public Class WebServicesClientProtocol
        Inherits SoapHttpClientProtocol

        Private oClientToken As SecurityToken
        Private oPolicy As Policy

        ''' <summary>Under Mono, System.Web.Services' first client swaps ConfigurationManager's configuration
        ''' system for System.Web's, after which the application's own sections (its WCF client endpoints
        ''' among them) read as empty. That first client is made here, and the application's configuration
        ''' system put back. (.NET has no field of that name: nothing is done there.)</summary>
        Shared Sub New()
            Dim oField As Global.System.Reflection.FieldInfo = GetType(Global.System.Configuration.ConfigurationManager).GetField("configSystem", Global.System.Reflection.BindingFlags.NonPublic Or Global.System.Reflection.BindingFlags.Static)
            Dim oOwn As Object = If(oField Is Nothing, Nothing, oField.GetValue(Nothing))
            Dim oFirst As New FirstClient()
            If oOwn IsNot Nothing Then oField.SetValue(Nothing, oOwn)
        End Sub

        <Global.System.Web.Services.WebServiceBinding()>
        Private NotInheritable Class FirstClient
            Inherits SoapHttpClientProtocol
        End Class

        ''' <summary>The token the client signs in with (a UsernameToken).</summary>
        Public Sub SetClientCredential(Of TSecurityToken As SecurityToken)(ByVal clientToken As TSecurityToken)
            oClientToken = clientToken
        End Sub

        ''' <summary>The policy whose assertions decide the headers each request carries.</summary>
        Public Sub SetPolicy(ByVal policy As Policy)
            oPolicy = policy
        End Sub

        ''' <summary>The request is handed to SoapHttpClientProtocol as usual; what it writes is given the
        ''' headers the policy asks for before it is sent.</summary>
        Protected Overrides Function GetWebRequest(ByVal uri As Uri) As WebRequest
            Dim oRequest As WebRequest = MyBase.GetWebRequest(uri)
            If oPolicy Is Nothing OrElse oPolicy.Assertions.Count = 0 Then Return oRequest
            Return New SoapHeaderWebRequest(oRequest, AddressOf AddHeaders)
        End Function

        Private Sub AddHeaders(ByVal oEnvelope As XmlDocument, ByVal oRequest As WebRequest)
            Dim sAction As String = If(oRequest.Headers("SOAPAction"), "").Trim(""""c)
            For Each oAssertion As PolicyAssertion In oPolicy.Assertions
                oAssertion.AddHeaders(oEnvelope, sAction, oRequest.RequestUri, oClientToken)
            Next
        End Sub

    End Class

End Namespace

Namespace Microsoft.Web.Services3.Messaging

    ''' <summary>A request whose SOAP envelope is collected as it is written and sent, once complete, with
    ''' the extra headers added. Everything else is passed to the request it wraps.</summary>
    Public NotInheritable Class SoapHeaderWebRequest
        Inherits WebRequest

        Private ReadOnly oInner As WebRequest
        Private ReadOnly dAddHeaders As Action(Of XmlDocument, WebRequest)

        Friend Sub New(ByVal inner As WebRequest, ByVal addHeaders As Action(Of XmlDocument, WebRequest))
            oInner = inner
            dAddHeaders = addHeaders
        End Sub

        Public Overrides Property Method As String
            Get
                Return oInner.Method
            End Get
            Set(value As String)
                oInner.Method = value
            End Set
        End Property

        Public Overrides Property Headers As WebHeaderCollection
            Get
                Return oInner.Headers
            End Get
            Set(value As WebHeaderCollection)
                oInner.Headers = value
            End Set
        End Property

        Public Overrides Property ContentType As String
            Get
                Return oInner.ContentType
            End Get
            Set(value As String)
                oInner.ContentType = value
            End Set
        End Property

        Public Overrides Property ContentLength As Long
            Get
                Return oInner.ContentLength
            End Get
            Set(value As Long)
                ' The length changes once the headers are added; the wrapped request works it out.
            End Set
        End Property

        Public Overrides ReadOnly Property RequestUri As Uri
            Get
                Return oInner.RequestUri
            End Get
        End Property

        Public Overrides Property Timeout As Integer
            Get
                Return oInner.Timeout
            End Get
            Set(value As Integer)
                oInner.Timeout = value
            End Set
        End Property

        Public Overrides Property Credentials As ICredentials
            Get
                Return oInner.Credentials
            End Get
            Set(value As ICredentials)
                oInner.Credentials = value
            End Set
        End Property

        Public Overrides Property UseDefaultCredentials As Boolean
            Get
                Return oInner.UseDefaultCredentials
            End Get
            Set(value As Boolean)
                oInner.UseDefaultCredentials = value
            End Set
        End Property

        Public Overrides Property PreAuthenticate As Boolean
            Get
                Return oInner.PreAuthenticate
            End Get
            Set(value As Boolean)
                oInner.PreAuthenticate = value
            End Set
        End Property

        Public Overrides Property Proxy As IWebProxy
            Get
                Return oInner.Proxy
            End Get
            Set(value As IWebProxy)
                oInner.Proxy = value
            End Set
        End Property

        Public Overrides Property ConnectionGroupName As String
            Get
                Return oInner.ConnectionGroupName
            End Get
            Set(value As String)
                oInner.ConnectionGroupName = value
            End Set
        End Property

        Public Overrides Function GetRequestStream() As Stream
            Return New EnvelopeStream(Me)
        End Function

        Public Overrides Function BeginGetRequestStream(ByVal callback As AsyncCallback, ByVal state As Object) As IAsyncResult
            Dim oResult As New CompletedResult(state, New EnvelopeStream(Me))
            If callback IsNot Nothing Then callback(oResult)
            Return oResult
        End Function

        Public Overrides Function EndGetRequestStream(ByVal asyncResult As IAsyncResult) As Stream
            Return CType(CType(asyncResult, CompletedResult).Value, Stream)
        End Function

        Public Overrides Function GetResponse() As WebResponse
            Return oInner.GetResponse()
        End Function

        Public Overrides Function BeginGetResponse(ByVal callback As AsyncCallback, ByVal state As Object) As IAsyncResult
            Return oInner.BeginGetResponse(callback, state)
        End Function

        Public Overrides Function EndGetResponse(ByVal asyncResult As IAsyncResult) As WebResponse
            Return oInner.EndGetResponse(asyncResult)
        End Function

        Public Overrides Sub Abort()
            oInner.Abort()
        End Sub

        ''' <summary>Adds the headers to the finished envelope and writes it to the wrapped request.</summary>
        Private Sub Send(ByVal aEnvelope As Byte())
            Dim oEnvelope As New XmlDocument() With {.PreserveWhitespace = True}
            Using oReader As New MemoryStream(aEnvelope)
                oEnvelope.Load(oReader)
            End Using
            dAddHeaders(oEnvelope, oInner)
            Using oOut As Stream = oInner.GetRequestStream()
                Using oWriter As XmlWriter = XmlWriter.Create(oOut, New XmlWriterSettings With {.Encoding = New Text.UTF8Encoding(False)})
                    oEnvelope.Save(oWriter)
                End Using
            End Using
        End Sub

        Private NotInheritable Class EnvelopeStream
            Inherits MemoryStream

            Private ReadOnly oOwner As SoapHeaderWebRequest
            Private bSent As Boolean

            Public Sub New(ByVal owner As SoapHeaderWebRequest)
                oOwner = owner
            End Sub

            Protected Overrides Sub Dispose(ByVal disposing As Boolean)
                If disposing AndAlso Not bSent Then
                    bSent = True
                    oOwner.Send(ToArray())
                End If
                MyBase.Dispose(disposing)
            End Sub
        End Class

        Private NotInheritable Class CompletedResult
            Implements IAsyncResult

            Private ReadOnly oState As Object
            Friend ReadOnly Value As Object

            Public Sub New(ByVal state As Object, ByVal value As Object)
                oState = state
                Me.Value = value
            End Sub

            Public ReadOnly Property AsyncState As Object Implements IAsyncResult.AsyncState
                Get
                    Return oState
                End Get
            End Property

            Public ReadOnly Property AsyncWaitHandle As Threading.WaitHandle Implements IAsyncResult.AsyncWaitHandle
                Get
                    Return New Threading.ManualResetEvent(True)
                End Get
            End Property

            Public ReadOnly Property CompletedSynchronously As Boolean Implements IAsyncResult.CompletedSynchronously
                Get
                    Return True
                End Get
            End Property

            Public ReadOnly Property IsCompleted As Boolean Implements IAsyncResult.IsCompleted
                Get
                    Return True
                End Get
            End Property
        End Class

    End Class

End Namespace
