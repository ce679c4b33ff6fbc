' Defines the XML-serialized data types exchanged with a remote SOAP service, and a WCF client
' that calls two of its operations. Address, Customer and Vehicle each map a set of values to
' ordered child elements in one shared XML namespace, and a Customer carries its Address as a
' nested element. ImageId maps to a single element with a date attribute and text content. Every
' type raises PropertyChanged whenever a property is set, so UI bindings can follow edits.
' BririFenServiceClient passes each call straight to the channel that ClientBase manages and
' returns whatever the service replies.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml
Imports System.Xml.Serialization


Namespace FQAPI
    
    ''' <summary>
    ''' Serializes as five child elements in the order given by each XmlElementAttribute Order, from
    ''' Address1 at 0 to PostCode at 4. XmlSerializer writes them in that order. A property left
    ''' Nothing is normally left out of the XML rather than written as an empty element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www.quoteservice.example/")>  _
    Public Class Address
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing store for Address1. The other four fields below follow the same pattern, and
        ''' each is read and written only through its matching property.
        ''' </summary>
        Private address1Field As String
        
        Private address2Field As String
        
        Private suburbField As String
        
        Private stateField As String
        
        Private postCodeField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Address1() As String
            Get
                Return Me.address1Field
            End Get
            Set
                ' The value is stored before the event is raised, so a handler that reads Address1
                ' back sees the new value. The event fires on every set, even when the value is
                ' unchanged: assigning the same string twice raises PropertyChanged twice.
                Me.address1Field = value
                Me.RaisePropertyChanged("Address1")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Address2() As String
            Get
                Return Me.address2Field
            End Get
            Set
                Me.address2Field = value
                Me.RaisePropertyChanged("Address2")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Suburb() As String
            Get
                Return Me.suburbField
            End Get
            Set
                Me.suburbField = value
                Me.RaisePropertyChanged("Suburb")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property State() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
                Me.RaisePropertyChanged("State")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property PostCode() As String
            Get
                Return Me.postCodeField
            End Get
            Set
                Me.postCodeField = value
                Me.RaisePropertyChanged("PostCode")
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by each property setter with that property's name. RaiseEvent does nothing when
        ''' no handler is attached, so setting properties without subscribers is fine.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Receives the property name as a literal string. The string must match the property's
        ''' real name, or data bindings listening for that name will not refresh. Being Protected,
        ''' it lets a derived class raise the event for its own properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Customer details as eight ordered elements: seven strings for name and contact values, then
    ''' the nested Address at Order 7. Like Address, it notifies on every property set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www.quoteservice.example/")>  _
    Public Class Customer
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private firstNameField As String
        
        Private lastNameField As String
        
        Private phoneHomeField As String
        
        Private phoneWorkField As String
        
        Private faxField As String
        
        Private mobileField As String
        
        Private emailField As String
        
        ''' <summary>
        ''' Holds a reference to a separate Address object, not a copy. Changes made inside that
        ''' Address raise PropertyChanged on the Address itself, not on this Customer.
        ''' </summary>
        Private addressField As Address
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
                Me.RaisePropertyChanged("FirstName")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
                Me.RaisePropertyChanged("LastName")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property PhoneHome() As String
            Get
                Return Me.phoneHomeField
            End Get
            Set
                Me.phoneHomeField = value
                Me.RaisePropertyChanged("PhoneHome")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property PhoneWork() As String
            Get
                Return Me.phoneWorkField
            End Get
            Set
                Me.phoneWorkField = value
                Me.RaisePropertyChanged("PhoneWork")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Fax() As String
            Get
                Return Me.faxField
            End Get
            Set
                Me.faxField = value
                Me.RaisePropertyChanged("Fax")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Mobile() As String
            Get
                Return Me.mobileField
            End Get
            Set
                Me.mobileField = value
                Me.RaisePropertyChanged("Mobile")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
                Me.RaisePropertyChanged("Email")
            End Set
        End Property
        
        ''' <summary>
        ''' Setting this replaces the whole Address reference and raises "Address" on the Customer.
        ''' If it is left Nothing, the Address element is normally left out when serialized, and a
        ''' reader may find it Nothing after deserializing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property Address() As Address
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
                Me.RaisePropertyChanged("Address")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same notification helper as in Address. Each class keeps its own copy because the event
        ''' belongs to the instance that declares it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Vehicle details as eight ordered string elements. BuildYear is a String, so a value such as
    ''' "2015" is sent as text, and nothing here checks that it is numeric or in a valid range.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www.quoteservice.example/")>  _
    Public Class Vehicle
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private regoField As String
        
        Private makeField As String
        
        Private modelField As String
        
        Private seriesField As String
        
        Private buildYearField As String
        
        Private transmissionField As String
        
        ''' <summary>
        ''' Backing field for VIN. The lower-case v keeps it distinct from the property name.
        ''' </summary>
        Private vINField As String
        
        Private colourField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Rego() As String
            Get
                Return Me.regoField
            End Get
            Set
                Me.regoField = value
                Me.RaisePropertyChanged("Rego")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Make() As String
            Get
                Return Me.makeField
            End Get
            Set
                Me.makeField = value
                Me.RaisePropertyChanged("Make")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Model() As String
            Get
                Return Me.modelField
            End Get
            Set
                Me.modelField = value
                Me.RaisePropertyChanged("Model")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Series() As String
            Get
                Return Me.seriesField
            End Get
            Set
                Me.seriesField = value
                Me.RaisePropertyChanged("Series")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property BuildYear() As String
            Get
                Return Me.buildYearField
            End Get
            Set
                Me.buildYearField = value
                Me.RaisePropertyChanged("BuildYear")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Transmission() As String
            Get
                Return Me.transmissionField
            End Get
            Set
                Me.transmissionField = value
                Me.RaisePropertyChanged("Transmission")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property VIN() As String
            Get
                Return Me.vINField
            End Get
            Set
                ' Stored as given, with no length or format checks. The setter raises "VIN", so
                ' any binding must listen for that exact casing.
                Me.vINField = value
                Me.RaisePropertyChanged("VIN")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property Colour() As String
            Get
                Return Me.colourField
            End Get
            Set
                Me.colourField = value
                Me.RaisePropertyChanged("Colour")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Unlike the other types, this maps to one element: ModifiedDate becomes an XML attribute and
    ''' Value becomes the element's text content.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www.quoteservice.example/")>  _
    Public Class ImageId
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Date is a value type, so it is never Nothing. If it is never set, the default Date value
        ''' is still written as the attribute.
        ''' </summary>
        Private modifiedDateField As Date
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ModifiedDate() As Date
            Get
                Return Me.modifiedDateField
            End Get
            Set
                Me.modifiedDateField = value
                Me.RaisePropertyChanged("ModifiedDate")
            End Set
        End Property
        
        ''' <summary>
        ''' With XmlTextAttribute, this string becomes the element's text, so the element carries no
        ''' child elements. If Value is Nothing, the element is written with no text.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
                Me.RaisePropertyChanged("Value")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' WCF client for the service contract. ClientBase creates and owns the channel, and each
    ''' method here forwards one operation to it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class BririFenServiceClient
        Inherits System.ServiceModel.ClientBase(Of BririFen.FQAPI.IBririFenService)
        Implements BririFen.FQAPI.IBririFenService
        
        ''' <summary>
        ''' Uses the endpoint configured for this contract in the application's configuration.
        ''' ClientBase throws if that configuration cannot pick a single endpoint.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a named endpoint from configuration, for when more than one is defined for the
        ''' contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the binding from the named configuration but sends to the given address string
        ''' instead of the one configured.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code from a binding and an address, so no endpoint
        ''' configuration entry is needed.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Sends the login id and password as ordinary message parameters on each call.
        ''' lastModified is passed through as a string, with no format check on this side. The call
        ''' blocks until the service replies. A service fault or transport failure surfaces as an
        ''' exception from the channel, and a channel left faulted has to be aborted before this
        ''' client can be reused.
        ''' </summary>
        Public Function GetQuotes(ByVal companyLoginId As String, ByVal password As String, ByVal lastModified As String) As BririFen.FQAPI.Quote() Implements BririFen.FQAPI.IBririFenService.GetQuotes
            Return MyBase.Channel.GetQuotes(companyLoginId, password, lastModified)
        End Function
        
        ''' <summary>
        ''' Takes the image identifier as a plain string and returns the service's Image result
        ''' unchanged. The credentials are passed the same way as in GetQuotes, and errors behave
        ''' the same way.
        ''' </summary>
        Public Function GetImage(ByVal companyLoginId As String, ByVal password As String, ByVal imageId As String) As BririFen.FQAPI.Image Implements BririFen.FQAPI.IBririFenService.GetImage
            Return MyBase.Channel.GetImage(companyLoginId, password, imageId)
        End Function
    End Class
End Namespace
