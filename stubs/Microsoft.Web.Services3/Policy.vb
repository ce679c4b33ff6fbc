' Replaces Web Services Enhancements 3.0 (Microsoft.Web.Services3.dll), policy and token part: PLAIN
' STAND-IN. A Policy holds assertions; each assertion adds to a request's SOAP header what WSE's
' assertion of that name puts there (see WebServicesClientProtocol). UsernameToken writes the
' WS-Security UsernameToken with its password sent as the PasswordOption asks.

Imports System.Collections.ObjectModel
Imports System.Security.Cryptography
Imports System.Text
Imports System.Xml
Imports Microsoft.Web.Services3.Addressing
Imports Microsoft.Web.Services3.Security.Tokens

Namespace Microsoft.Web.Services3.Design

    Public Class Policy

        Public ReadOnly Property Assertions As New Collection(Of PolicyAssertion)

    End Class

    ''' <summary>
    ''' Unlike WSE 3, whose PolicyAssertion builds SOAP filters through abstract methods such as
    ''' CreateClientOutputFilter, an assertion in this stub only writes headers into the outgoing
    ''' envelope through AddHeaders, and nothing checks replies.
    ''' </summary>
    Public MustInherit Class PolicyAssertion

        ''' <summary>Adds this assertion's headers to an outgoing SOAP envelope.</summary>
        Friend MustOverride Sub AddHeaders(ByVal oEnvelope As XmlDocument, ByVal sAction As String, ByVal oTo As Uri, ByVal oToken As SecurityToken)

        ''' <summary>The envelope's Header element, made first in the envelope when it has none.</summary>
        Friend Shared Function SoapHeader(ByVal oEnvelope As XmlDocument) As XmlElement
            Dim oRoot As XmlElement = oEnvelope.DocumentElement
            For Each oNode As XmlNode In oRoot.ChildNodes
                If oNode.NodeType = XmlNodeType.Element AndAlso oNode.LocalName = "Header" AndAlso oNode.NamespaceURI = oRoot.NamespaceURI Then Return CType(oNode, XmlElement)
            Next
            Dim oHeader As XmlElement = oEnvelope.CreateElement(oRoot.Prefix, "Header", oRoot.NamespaceURI)
            oRoot.PrependChild(oHeader)
            Return oHeader
        End Function

    End Class

    ''' <summary>The request names its action and addressing in WS-Addressing headers.</summary>
    Public Class RequireActionHeaderAssertion
        Inherits PolicyAssertion

        Friend Overrides Sub AddHeaders(ByVal oEnvelope As XmlDocument, ByVal sAction As String, ByVal oTo As Uri, ByVal oToken As SecurityToken)
            WSAddressing.AddHeaders(SoapHeader(oEnvelope), sAction, oTo)
        End Sub

    End Class

    ''' <summary>The client signs in with a UsernameToken in a WS-Security header; the transport (https)
    ''' protects it.</summary>
    Public Class UsernameOverTransportAssertion
        Inherits PolicyAssertion

        Friend Overrides Sub AddHeaders(ByVal oEnvelope As XmlDocument, ByVal sAction As String, ByVal oTo As Uri, ByVal oToken As SecurityToken)
            Dim oUsername As UsernameToken = TryCast(oToken, UsernameToken)
            If oUsername Is Nothing Then Throw New InvalidOperationException("UsernameOverTransportAssertion needs a UsernameToken; call SetClientCredential before calling the service.")
            Dim oHeader As XmlElement = SoapHeader(oEnvelope)
            Dim oSecurity As XmlElement = oEnvelope.CreateElement("wsse", "Security", UsernameToken.WSSE)
            Dim oMustUnderstand As XmlAttribute = oEnvelope.CreateAttribute(oEnvelope.DocumentElement.Prefix, "mustUnderstand", oEnvelope.DocumentElement.NamespaceURI)
            oMustUnderstand.Value = "1"
            oSecurity.Attributes.Append(oMustUnderstand)
            ' A Timestamp valid for five minutes, as WSE sends with every secured request.
            Dim dtNow As Date = Date.UtcNow
            Dim oTimestamp As XmlElement = oEnvelope.CreateElement("wsu", "Timestamp", UsernameToken.WSU)
            oTimestamp.Attributes.Append(oEnvelope.CreateAttribute("wsu", "Id", UsernameToken.WSU)).Value = "Timestamp-" & Guid.NewGuid().ToString()
            oTimestamp.AppendChild(oEnvelope.CreateElement("wsu", "Created", UsernameToken.WSU)).InnerText = UsernameToken.UtcText(dtNow)
            oTimestamp.AppendChild(oEnvelope.CreateElement("wsu", "Expires", UsernameToken.WSU)).InnerText = UsernameToken.UtcText(dtNow.AddMinutes(5))
            oSecurity.AppendChild(oTimestamp)
            oSecurity.AppendChild(oUsername.GetXml(oEnvelope, dtNow))
            oHeader.AppendChild(oSecurity)
        End Sub

    End Class

End Namespace

Namespace Microsoft.Web.Services3.Security.Tokens

    Public MustInherit Class SecurityToken

        Friend ReadOnly Property Id As String = "SecurityToken-" & Guid.NewGuid().ToString()

        Friend MustOverride Function GetXml(ByVal oDocument As XmlDocument, ByVal dtCreated As Date) As XmlElement

    End Class

    Public Enum PasswordOption
        SendNone = 0
        SendHashed = 1
        SendPlainText = 2
    End Enum

    Public Class UsernameToken
        Inherits SecurityToken

        Friend Const WSSE As String = "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-secext-1.0.xsd"
        Friend Const WSU As String = "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-utility-1.0.xsd"
        Private Const TokenProfile As String = "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-username-token-profile-1.0"
        Private Const Base64Binary As String = "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-soap-message-security-1.0#Base64Binary"

        ''' <summary>
        ''' The user name, password and option stay private in this stub, whereas WSE's
        ''' UsernameToken exposes them as its public Username, Password and PasswordOption
        ''' properties.
        ''' </summary>
        Private ReadOnly sUsername As String
        Private ReadOnly sPassword As String
        Private ReadOnly ePasswordOption As PasswordOption

        Public Sub New(ByVal username As String, ByVal password As String, ByVal passwordOption As PasswordOption)
            sUsername = If(username, "")
            sPassword = If(password, "")
            ePasswordOption = passwordOption
        End Sub

        Friend Shared Function UtcText(ByVal dtUtc As Date) As String
            Return dtUtc.ToString("yyyy-MM-dd\THH:mm:ss.fff\Z", Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The wsse:UsernameToken element: user name, password (plain, digest or none), nonce and
        ''' creation time.</summary>
        Friend Overrides Function GetXml(ByVal oDocument As XmlDocument, ByVal dtCreated As Date) As XmlElement
            Dim aNonce(15) As Byte
            Using oRandom As New RNGCryptoServiceProvider()
                oRandom.GetBytes(aNonce)
            End Using
            Dim sCreated As String = UtcText(dtCreated)
            Dim oToken As XmlElement = oDocument.CreateElement("wsse", "UsernameToken", WSSE)
            oToken.Attributes.Append(oDocument.CreateAttribute("wsu", "Id", WSU)).Value = Id
            oToken.AppendChild(oDocument.CreateElement("wsse", "Username", WSSE)).InnerText = sUsername
            Select Case ePasswordOption
                Case PasswordOption.SendPlainText
                    Dim oPassword As XmlElement = oDocument.CreateElement("wsse", "Password", WSSE)
                    oPassword.SetAttribute("Type", TokenProfile & "#PasswordText")
                    oPassword.InnerText = sPassword
                    oToken.AppendChild(oPassword)
                Case PasswordOption.SendHashed
                    ' Password digest = Base64(SHA-1(nonce + created + password)).
                    Dim aCreated As Byte() = Encoding.UTF8.GetBytes(sCreated)
                    Dim aPassword As Byte() = Encoding.UTF8.GetBytes(sPassword)
                    Dim aAll(aNonce.Length + aCreated.Length + aPassword.Length - 1) As Byte
                    aNonce.CopyTo(aAll, 0)
                    aCreated.CopyTo(aAll, aNonce.Length)
                    aPassword.CopyTo(aAll, aNonce.Length + aCreated.Length)
                    Dim oPassword As XmlElement = oDocument.CreateElement("wsse", "Password", WSSE)
                    oPassword.SetAttribute("Type", TokenProfile & "#PasswordDigest")
                    Using oSha As SHA1 = SHA1.Create()
                        oPassword.InnerText = Convert.ToBase64String(oSha.ComputeHash(aAll))
                    End Using
                    oToken.AppendChild(oPassword)
            End Select
            Dim oNonce As XmlElement = oDocument.CreateElement("wsse", "Nonce", WSSE)
            oNonce.SetAttribute("EncodingType", Base64Binary)
            oNonce.InnerText = Convert.ToBase64String(aNonce)
            oToken.AppendChild(oNonce)
            oToken.AppendChild(oDocument.CreateElement("wsu", "Created", WSU)).InnerText = sCreated
            Return oToken
        End Function

    End Class

End Namespace

Namespace Microsoft.Web.Services3.Addressing

    ''' <summary>WS-Addressing (August 2004), as WSE 3 writes it.</summary>
    Public NotInheritable Class WSAddressing

        Public Const NamespaceURI As String = "http://schemas.xmlsoap.org/ws/2004/08/addressing"
        Public Const Prefix As String = "wsa"
        Public Const AnonymousRole As String = "http://schemas.xmlsoap.org/ws/2004/08/addressing/role/anonymous"

        Private Sub New()
        End Sub

        ''' <summary>Adds Action, MessageID, ReplyTo (anonymous) and To to a SOAP header.</summary>
        Friend Shared Sub AddHeaders(ByVal oHeader As XmlElement, ByVal sAction As String, ByVal oTo As Uri)
            Dim oDocument As XmlDocument = oHeader.OwnerDocument
            oHeader.AppendChild(oDocument.CreateElement(Prefix, "Action", NamespaceURI)).InnerText = If(sAction, "")
            oHeader.AppendChild(oDocument.CreateElement(Prefix, "MessageID", NamespaceURI)).InnerText = "urn:uuid:" & Guid.NewGuid().ToString()
            Dim oReplyTo As XmlElement = oDocument.CreateElement(Prefix, "ReplyTo", NamespaceURI)
            oReplyTo.AppendChild(oDocument.CreateElement(Prefix, "Address", NamespaceURI)).InnerText = AnonymousRole
            oHeader.AppendChild(oReplyTo)
            oHeader.AppendChild(oDocument.CreateElement(Prefix, "To", NamespaceURI)).InnerText = If(oTo Is Nothing, "", oTo.AbsoluteUri)
        End Sub

    End Class

End Namespace
