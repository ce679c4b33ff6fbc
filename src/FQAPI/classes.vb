' Defines XML-serializable data classes for a quote exchange. A Quote holds identifying text, in
' and out dates, an array of SubQuote records, and single Vehicle, Customer and Insurer objects.
' Each SubQuote carries stage and parts counters, per-category decimal totals, an array of Remark
' entries and image identifiers. The XmlSerializer reads and writes them through the attributes on
' each property: Order fixes the element sequence and XmlArray wraps the collections. Every
' property setter stores its value and then raises PropertyChanged with its own name, and no class
' checks, computes or links values, so all state lives in plain backing fields.
Imports System.Xml.Serialization

Namespace FQAPI

''' <summary>
''' The XmlType namespace is the same on every class here, so nested elements such as SubQuote and
''' Insurer are written in the same namespace as the Quote that contains them. DesignerCategory
''' "code" makes the class open in the code view rather than a visual designer, and
''' DebuggerStepThrough makes the debugger step over these accessors.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www.uniqms.com.au/"),  _
     System.SerializableAttribute()>  _
Public Class Quote
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' The backing fields hold all state. Code that assigns a field directly bypasses the setter,
    ''' so no PropertyChanged is raised for that change.
    ''' </summary>
    Private quoteNoRefField As String
    
    Private claimNoField As String
    
    Private estimatorNameField As String
    
    ''' <summary>
    ''' Date is a value type, so a Quote read without this element keeps Date.MinValue, and a date
    ''' is always written out. A missing date cannot be told apart from the minimum value.
    ''' </summary>
    Private dateInField As Date
    
    Private dateOutField As Date
    
    ''' <summary>
    ''' Arrays start as Nothing and nothing here creates an empty one, so readers of SubQuotes must
    ''' allow for Nothing as well as for zero items.
    ''' </summary>
    Private subQuotesField() As SubQuote
    
    Private vehicleField As Vehicle
    
    Private customerField As Customer
    
    Private insurerField As Insurer
    
    ''' <summary>
    ''' Order values must stay consistent within a class. Once one element member has an Order, the
    ''' XmlSerializer requires it on every element member, so a new property here needs its own
    ''' number, such as 9 after Insurer.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property QuoteNoRef() As String
        Get
            Return Me.quoteNoRefField
        End Get
        Set
            ' The field is written before the event fires, so a handler that reads QuoteNoRef sees
            ' the new value. No equality check is made, so assigning the same value again still
            ' raises the event.
            Me.quoteNoRefField = value
            Me.RaisePropertyChanged("QuoteNoRef")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property ClaimNo() As String
        Get
            Return Me.claimNoField
        End Get
        Set
            Me.claimNoField = value
            Me.RaisePropertyChanged("ClaimNo")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property EstimatorName() As String
        Get
            Return Me.estimatorNameField
        End Get
        Set
            Me.estimatorNameField = value
            Me.RaisePropertyChanged("EstimatorName")
        End Set
    End Property
    
    ''' <summary>
    ''' Nothing enforces that DateOut falls after DateIn. The two dates are set independently and
    ''' stored as given.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property DateIn() As Date
        Get
            Return Me.dateInField
        End Get
        Set
            Me.dateInField = value
            Me.RaisePropertyChanged("DateIn")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property DateOut() As Date
        Get
            Return Me.dateOutField
        End Get
        Set
            Me.dateOutField = value
            Me.RaisePropertyChanged("DateOut")
        End Set
    End Property
    
    ''' <summary>
    ''' XmlArray writes a wrapper element named SubQuotes with one child per item, each named after
    ''' its type by default. For example, two sub-quotes give a SubQuotes element holding two
    ''' SubQuote children.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=5)>  _
    Public Property SubQuotes() As SubQuote()
        Get
            Return Me.subQuotesField
        End Get
        Set
            Me.subQuotesField = value
            Me.RaisePropertyChanged("SubQuotes")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property Vehicle() As Vehicle
        Get
            Return Me.vehicleField
        End Get
        Set
            ' Vehicle, Customer and Insurer are single nested objects written as child elements in
            ' the order given. A reference left as Nothing is omitted from the output rather than
            ' written empty.
            Me.vehicleField = value
            Me.RaisePropertyChanged("Vehicle")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property Customer() As Customer
        Get
            Return Me.customerField
        End Get
        Set
            Me.customerField = value
            Me.RaisePropertyChanged("Customer")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
    Public Property Insurer() As Insurer
        Get
            Return Me.insurerField
        End Get
        Set
            Me.insurerField = value
            Me.RaisePropertyChanged("Insurer")
        End Set
    End Property
    
    ''' <summary>
    ''' Each class declares its own event. When no handler is attached, RaiseEvent does nothing, so
    ''' setters behave the same whether or not anything is listening.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Protected so derived classes can signal their own changes. The name passed must match the
    ''' property name exactly, because binding listeners match on that string.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' One numbered portion of a quote, with an authorisation flag, integer stage and parts counters,
''' category totals, remarks, a modification date and image identifiers. Its element order runs from
''' 0 to 20 and follows the same Order rule as Quote.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www.uniqms.com.au/"),  _
 System.SerializableAttribute()>  _
Public Class SubQuote
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private subQuoteNoField As Integer
    
    Private isAuthorisedField As Boolean
    
    ''' <summary>
    ''' JobStage and Stage are separate integers with no link between them here, and nothing checks
    ''' their range.
    ''' </summary>
    Private jobStageField As Integer
    
    Private stageField As Integer
    
    Private partsOrderedField As Integer
    
    Private partsReceivedField As Integer
    
    ''' <summary>
    ''' Each category total is a Decimal, so amounts keep exact decimal fractions without binary
    ''' floating-point rounding when summed elsewhere.
    ''' </summary>
    Private removeReplaceTotalField As Decimal
    
    Private repairTotalField As Decimal
    
    Private paintTotalField As Decimal
    
    Private removeWeldAlignTotalField As Decimal
    
    Private fibreglassTotalField As Decimal
    
    Private crushTotalField As Decimal
    
    Private cleanAndDetailTotalField As Decimal
    
    Private partsTotalField As Decimal
    
    Private mechanicalTotalField As Decimal
    
    Private miscTotalField As Decimal
    
    Private subletTotalField As Decimal
    
    ''' <summary>
    ''' QuoteTotal is stored, not derived. Setting any category total leaves it unchanged, so a
    ''' caller that edits parts must set the overall total itself if the two are to agree. For
    ''' example, raising PaintTotal by 100 leaves QuoteTotal as it was.
    ''' </summary>
    Private quoteTotalField As Decimal
    
    Private remarksField() As Remark
    
    Private modifiedDateField As Date
    
    Private imageIdsField() As ImageId
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property SubQuoteNo() As Integer
        Get
            Return Me.subQuoteNoField
        End Get
        Set
            Me.subQuoteNoField = value
            Me.RaisePropertyChanged("SubQuoteNo")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property IsAuthorised() As Boolean
        Get
            Return Me.isAuthorisedField
        End Get
        Set
            Me.isAuthorisedField = value
            Me.RaisePropertyChanged("IsAuthorised")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property JobStage() As Integer
        Get
            Return Me.jobStageField
        End Get
        Set
            Me.jobStageField = value
            Me.RaisePropertyChanged("JobStage")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property Stage() As Integer
        Get
            Return Me.stageField
        End Get
        Set
            Me.stageField = value
            Me.RaisePropertyChanged("Stage")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property PartsOrdered() As Integer
        Get
            Return Me.partsOrderedField
        End Get
        Set
            Me.partsOrderedField = value
            Me.RaisePropertyChanged("PartsOrdered")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property PartsReceived() As Integer
        Get
            Return Me.partsReceivedField
        End Get
        Set
            Me.partsReceivedField = value
            Me.RaisePropertyChanged("PartsReceived")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property RemoveReplaceTotal() As Decimal
        Get
            Return Me.removeReplaceTotalField
        End Get
        Set
            Me.removeReplaceTotalField = value
            Me.RaisePropertyChanged("RemoveReplaceTotal")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property RepairTotal() As Decimal
        Get
            Return Me.repairTotalField
        End Get
        Set
            Me.repairTotalField = value
            Me.RaisePropertyChanged("RepairTotal")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
    Public Property PaintTotal() As Decimal
        Get
            Return Me.paintTotalField
        End Get
        Set
            Me.paintTotalField = value
            Me.RaisePropertyChanged("PaintTotal")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
    Public Property RemoveWeldAlignTotal() As Decimal
        Get
            Return Me.removeWeldAlignTotalField
        End Get
        Set
            Me.removeWeldAlignTotalField = value
            Me.RaisePropertyChanged("RemoveWeldAlignTotal")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
    Public Property FibreglassTotal() As Decimal
        Get
            Return Me.fibreglassTotalField
        End Get
        Set
            Me.fibreglassTotalField = value
            Me.RaisePropertyChanged("FibreglassTotal")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
    Public Property CrushTotal() As Decimal
        Get
            Return Me.crushTotalField
        End Get
        Set
            Me.crushTotalField = value
            Me.RaisePropertyChanged("CrushTotal")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
    Public Property CleanAndDetailTotal() As Decimal
        Get
            Return Me.cleanAndDetailTotalField
        End Get
        Set
            Me.cleanAndDetailTotalField = value
            Me.RaisePropertyChanged("CleanAndDetailTotal")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
    Public Property PartsTotal() As Decimal
        Get
            Return Me.partsTotalField
        End Get
        Set
            Me.partsTotalField = value
            Me.RaisePropertyChanged("PartsTotal")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
    Public Property MechanicalTotal() As Decimal
        Get
            Return Me.mechanicalTotalField
        End Get
        Set
            Me.mechanicalTotalField = value
            Me.RaisePropertyChanged("MechanicalTotal")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
    Public Property MiscTotal() As Decimal
        Get
            Return Me.miscTotalField
        End Get
        Set
            Me.miscTotalField = value
            Me.RaisePropertyChanged("MiscTotal")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
    Public Property SubletTotal() As Decimal
        Get
            Return Me.subletTotalField
        End Get
        Set
            Me.subletTotalField = value
            Me.RaisePropertyChanged("SubletTotal")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
    Public Property QuoteTotal() As Decimal
        Get
            Return Me.quoteTotalField
        End Get
        Set
            Me.quoteTotalField = value
            Me.RaisePropertyChanged("QuoteTotal")
        End Set
    End Property
    
    ''' <summary>
    ''' Remarks and ImageIds are the two collections of a sub-quote, wrapped by XmlArray in the same
    ''' way as Quote.SubQuotes and likewise Nothing until assigned.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=18)>  _
    Public Property Remarks() As Remark()
        Get
            Return Me.remarksField
        End Get
        Set
            Me.remarksField = value
            Me.RaisePropertyChanged("Remarks")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=19)>  _
    Public Property ModifiedDate() As Date
        Get
            Return Me.modifiedDateField
        End Get
        Set
            Me.modifiedDateField = value
            Me.RaisePropertyChanged("ModifiedDate")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlArrayAttribute(Order:=20)>  _
    Public Property ImageIds() As ImageId()
        Get
            Return Me.imageIdsField
        End Get
        Set
            Me.imageIdsField = value
            Me.RaisePropertyChanged("ImageIds")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' A remark is written as a single element: Type and ModifiedDate become XML attributes and Value
''' becomes the text content. For example, a Type and a note give one element carrying a Type
''' attribute and a ModifiedDate attribute, with the note as its body.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www.uniqms.com.au/"),  _
 System.SerializableAttribute()>  _
Public Class Remark
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private typeField As String
    
    Private modifiedDateField As Date
    
    Private valueField As String
    
    ''' <summary>
    ''' Attributes and text content take no Order, because they are not part of the element sequence
    ''' that Order controls.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Type() As String
        Get
            Return Me.typeField
        End Get
        Set
            Me.typeField = value
            Me.RaisePropertyChanged("Type")
        End Set
    End Property
    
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
    
    <System.Xml.Serialization.XmlTextAttribute()>  _
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set
            ' Inside this setter, value names the implicit setter parameter, not the Value
            ' property, so this line stores the incoming text rather than reading the property
            ' back.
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
''' Holds a file name, a modification date and the raw bytes of an image, with the same
''' store-then-notify setters as the other classes.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www.uniqms.com.au/"),  _
 System.SerializableAttribute()>  _
Public Class Image
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private fileNameField As String
    
    Private modifiedDateField As Date
    
    Private imageDataField() As Byte
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property FileName() As String
        Get
            Return Me.fileNameField
        End Get
        Set
            Me.fileNameField = value
            Me.RaisePropertyChanged("FileName")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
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
    ''' DataType base64Binary makes the serializer write the bytes as base64 text and decode them
    ''' back into a byte array on read. Every three bytes become four characters, so a 3,000-byte
    ''' image takes 4,000 characters in the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", Order:=2)>  _
    Public Property ImageData() As Byte()
        Get
            Return Me.imageDataField
        End Get
        Set
            ' The array is stored by reference, so a caller changing its elements later alters
            ' this image's data without raising PropertyChanged.
            Me.imageDataField = value
            Me.RaisePropertyChanged("ImageData")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Contact details of the insurer and its assessor, all kept as free strings. Nothing here
''' validates the phone, mobile or email formats, so any text round-trips unchanged through
''' serialization.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www.uniqms.com.au/"),  _
 System.SerializableAttribute()>  _
Public Class Insurer
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private insurerNameField As String
    
    Private assessorNameField As String
    
    Private assessorPhoneField As String
    
    Private assessorMobileField As String
    
    Private assessorEmailField As String
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property InsurerName() As String
        Get
            Return Me.insurerNameField
        End Get
        Set
            Me.insurerNameField = value
            Me.RaisePropertyChanged("InsurerName")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property AssessorName() As String
        Get
            Return Me.assessorNameField
        End Get
        Set
            Me.assessorNameField = value
            Me.RaisePropertyChanged("AssessorName")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property AssessorPhone() As String
        Get
            Return Me.assessorPhoneField
        End Get
        Set
            Me.assessorPhoneField = value
            Me.RaisePropertyChanged("AssessorPhone")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property AssessorMobile() As String
        Get
            Return Me.assessorMobileField
        End Get
        Set
            Me.assessorMobileField = value
            Me.RaisePropertyChanged("AssessorMobile")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property AssessorEmail() As String
        Get
            Return Me.assessorEmailField
        End Get
        Set
            Me.assessorEmailField = value
            Me.RaisePropertyChanged("AssessorEmail")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
