' Defines three serializable data contracts exchanged with a service: a credit-invoice line item,
' a tax line tied to a credit invoice, and a quote analysis entry. Each class keeps its values in
' private backing fields and exposes them through public properties marked as data members, so the
' data contract serializer reads and writes them through these accessors. Every setter stores the
' new value and calls the inherited RaisePropertyChanged with the property's name, but only when
' the value differs from the stored one. Value types are compared with Equals and strings by
' reference. No property computes or checks any other, so amounts, rates and IDs are kept exactly
' as assigned.
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VQSAPI
    
    ''' <summary>
    ''' The contract Name and Namespace, not the class name, set the XML element name and namespace
    ''' the serializer uses. The two namespace literals joined by the &amp; _ continuation form one
    ''' string, so changing either part, or the Name, makes data from the other side no longer match
    ''' this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CreditInvoiceItemData", [Namespace]:="http://schemas.datacontract.org/2004/07/ALLALIO.Framework.DataObject.Accoun"& _ 
        "ts.Sales")>  _
    Public Class CreditInvoiceItemData
        Inherits BririFen.VQSAPI.ALLALIODataObject
        
        ''' <summary>
        ''' OptionalField lets formatter-based deserialization accept a stream that lacks this field
        ''' and leave it at its default. For an Integer that default is 0, so a missing AccountID
        ''' cannot be told apart from an explicit 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AccountIDField As Integer
        
        ''' <summary>
        ''' String fields stay Nothing, not an empty string, when they are never set or are absent
        ''' from the incoming data.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AccountNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnalysisCodeIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodeField As String
        
        ''' <summary>
        ''' With EmitDefaultValue left at its default on the data members, zero-valued IDs such as
        ''' an unset CreditInvoiceID are still written out, so a receiver sees an explicit 0 rather
        ''' than a missing element.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreditInvoiceIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescriptionField As String
        
        ''' <summary>
        ''' GrossAmount, NettAmount and TaxAmount are independent fields. Nothing in this class
        ''' derives one from the others, so a caller who changes one must update the rest itself if
        ''' they are meant to agree.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GrossAmountField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NettAmountField As Double
        
        ''' <summary>
        ''' NumUnit is held as a Double rather than an Integer, so fractional unit counts such as
        ''' 2.5 are kept as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumUnitField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private QuoteItemCategoryCodeField As String
        
        ''' <summary>
        ''' SysDefined defaults to False when it is absent from the incoming data.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SysDefinedField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TaxAmountField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TaxCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TaxPercentageField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ThirdItemDescriptionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ThirdPartyInvoiceItemField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ThirdPartyTaxCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UnitCostField As Double
        
        ''' <summary>
        ''' DataMember sits on the property rather than the field, so the serializer goes through
        ''' Get and Set. With no Name given, the element is named AccountID. With no Order given,
        ''' members are written alphabetically, so moving declarations in the source does not change
        ''' the serialized order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AccountID() As Integer
            Get
                Return Me.AccountIDField
            End Get
            Set
                ' Integer.Equals compares values. Assigning 5 when the field already holds 5 skips
                ' both the store and the change notification, and only a different number reaches
                ' the two lines below.
                If (Me.AccountIDField.Equals(value) <> true) Then
                    Me.AccountIDField = value
                    Me.RaisePropertyChanged("AccountID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AccountName() As String
            Get
                Return Me.AccountNameField
            End Get
            Set
                ' Strings are compared by reference, not by content. If the field holds "North"
                ' and a separately built string with the same text is assigned, the references
                ' differ, so the value is stored and AccountName is reported as changed. Assigning
                ' Nothing over Nothing reports nothing.
                If (Object.ReferenceEquals(Me.AccountNameField, value) <> true) Then
                    Me.AccountNameField = value
                    Me.RaisePropertyChanged("AccountName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AnalysisCodeID() As Integer
            Get
                Return Me.AnalysisCodeIDField
            End Get
            Set
                If (Me.AnalysisCodeIDField.Equals(value) <> true) Then
                    Me.AnalysisCodeIDField = value
                    Me.RaisePropertyChanged("AnalysisCodeID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Code() As String
            Get
                Return Me.CodeField
            End Get
            Set
                ' An empty string replacing Nothing counts as a change here, since the two
                ' references differ, so clearing a Code to "" always raises a notification.
                If (Object.ReferenceEquals(Me.CodeField, value) <> true) Then
                    Me.CodeField = value
                    Me.RaisePropertyChanged("Code")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreditInvoiceID() As Integer
            Get
                Return Me.CreditInvoiceIDField
            End Get
            Set
                If (Me.CreditInvoiceIDField.Equals(value) <> true) Then
                    Me.CreditInvoiceIDField = value
                    Me.RaisePropertyChanged("CreditInvoiceID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Description() As String
            Get
                Return Me.DescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DescriptionField, value) <> true) Then
                    Me.DescriptionField = value
                    Me.RaisePropertyChanged("Description")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property GrossAmount() As Double
            Get
                Return Me.GrossAmountField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN and 0.0 as equal to -0.0. Assigning NaN
                ' over NaN therefore raises nothing, and assigning -0.0 over 0.0 keeps the stored
                ' 0.0 with no notification.
                If (Me.GrossAmountField.Equals(value) <> true) Then
                    Me.GrossAmountField = value
                    Me.RaisePropertyChanged("GrossAmount")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ID is a plain integer. Nothing here assigns it or checks its uniqueness, and an item
        ''' that was never given one carries 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NettAmount() As Double
            Get
                Return Me.NettAmountField
            End Get
            Set
                ' The same Double comparison rule as GrossAmount applies here and to every other
                ' Double property below. A change of any size, even 0.0000001, is stored and
                ' reported.
                If (Me.NettAmountField.Equals(value) <> true) Then
                    Me.NettAmountField = value
                    Me.RaisePropertyChanged("NettAmount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NumUnit() As Double
            Get
                Return Me.NumUnitField
            End Get
            Set
                If (Me.NumUnitField.Equals(value) <> true) Then
                    Me.NumUnitField = value
                    Me.RaisePropertyChanged("NumUnit")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property QuoteItemCategoryCode() As String
            Get
                Return Me.QuoteItemCategoryCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.QuoteItemCategoryCodeField, value) <> true) Then
                    Me.QuoteItemCategoryCodeField = value
                    Me.RaisePropertyChanged("QuoteItemCategoryCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SysDefined() As Boolean
            Get
                Return Me.SysDefinedField
            End Get
            Set
                ' Boolean.Equals compares values. Starting from the default False, only assigning
                ' True stores a value and raises SysDefined.
                If (Me.SysDefinedField.Equals(value) <> true) Then
                    Me.SysDefinedField = value
                    Me.RaisePropertyChanged("SysDefined")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TaxAmount() As Double
            Get
                Return Me.TaxAmountField
            End Get
            Set
                If (Me.TaxAmountField.Equals(value) <> true) Then
                    Me.TaxAmountField = value
                    Me.RaisePropertyChanged("TaxAmount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TaxCode() As String
            Get
                Return Me.TaxCodeField
            End Get
            Set
                ' TaxCode is a free string. Nothing here checks it against TaxPercentage or
                ' TaxAmount, so a line can hold a code whose rate differs from the stored
                ' percentage.
                If (Object.ReferenceEquals(Me.TaxCodeField, value) <> true) Then
                    Me.TaxCodeField = value
                    Me.RaisePropertyChanged("TaxCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TaxPercentage() As Double
            Get
                Return Me.TaxPercentageField
            End Get
            Set
                ' TaxPercentage is stored as given. No code here applies it to an amount, and
                ' nothing fixes its scale.
                If (Me.TaxPercentageField.Equals(value) <> true) Then
                    Me.TaxPercentageField = value
                    Me.RaisePropertyChanged("TaxPercentage")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ThirdItemDescription() As String
            Get
                Return Me.ThirdItemDescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ThirdItemDescriptionField, value) <> true) Then
                    Me.ThirdItemDescriptionField = value
                    Me.RaisePropertyChanged("ThirdItemDescription")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ThirdPartyInvoiceItem() As String
            Get
                Return Me.ThirdPartyInvoiceItemField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ThirdPartyInvoiceItemField, value) <> true) Then
                    Me.ThirdPartyInvoiceItemField = value
                    Me.RaisePropertyChanged("ThirdPartyInvoiceItem")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ThirdPartyTaxCode() As String
            Get
                Return Me.ThirdPartyTaxCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ThirdPartyTaxCodeField, value) <> true) Then
                    Me.ThirdPartyTaxCodeField = value
                    Me.RaisePropertyChanged("ThirdPartyTaxCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' UnitCost is not multiplied by NumUnit anywhere in this class, so any line total must be
        ''' computed by the caller and written to the amount properties.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UnitCost() As Double
            Get
                Return Me.UnitCostField
            End Get
            Set
                If (Me.UnitCostField.Equals(value) <> true) Then
                    Me.UnitCostField = value
                    Me.RaisePropertyChanged("UnitCost")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This type shares its contract namespace with CreditInvoiceItemData, so their contract Names
    ''' must stay distinct within it. It holds a tax code's percentage, taxable amount and tax
    ''' amount together with a CreditInvoiceID.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CreditInvoiceItemTaxData", [Namespace]:="http://schemas.datacontract.org/2004/07/ALLALIO.Framework.DataObject.Accoun"& _ 
        "ts.Sales")>  _
    Public Class CreditInvoiceItemTaxData
        Inherits BririFen.VQSAPI.ALLALIODataObject
        
        ''' <summary>
        ''' CreditInvoiceID is only a number here. Nothing checks that a matching credit invoice or
        ''' item exists.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreditInvoiceIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TaxAmountField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TaxCodeField As String
        
        ''' <summary>
        ''' Both TaxCodeID and the TaxCode string are kept, and the class does not check that they
        ''' refer to the same code.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TaxCodeIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TaxPercentageField As Double
        
        ''' <summary>
        ''' TaxableAmount, TaxPercentage and TaxAmount are stored independently. The class never
        ''' computes TaxAmount from the other two, so they agree only if the sender made them agree.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TaxableAmountField As Double
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreditInvoiceID() As Integer
            Get
                Return Me.CreditInvoiceIDField
            End Get
            Set
                If (Me.CreditInvoiceIDField.Equals(value) <> true) Then
                    Me.CreditInvoiceIDField = value
                    Me.RaisePropertyChanged("CreditInvoiceID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TaxAmount() As Double
            Get
                Return Me.TaxAmountField
            End Get
            Set
                ' As with the other Double setters, NaN assigned over NaN is treated as unchanged,
                ' so no TaxAmount notification fires.
                If (Me.TaxAmountField.Equals(value) <> true) Then
                    Me.TaxAmountField = value
                    Me.RaisePropertyChanged("TaxAmount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TaxCode() As String
            Get
                Return Me.TaxCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TaxCodeField, value) <> true) Then
                    Me.TaxCodeField = value
                    Me.RaisePropertyChanged("TaxCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TaxCodeID() As Integer
            Get
                Return Me.TaxCodeIDField
            End Get
            Set
                If (Me.TaxCodeIDField.Equals(value) <> true) Then
                    Me.TaxCodeIDField = value
                    Me.RaisePropertyChanged("TaxCodeID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TaxPercentage() As Double
            Get
                Return Me.TaxPercentageField
            End Get
            Set
                If (Me.TaxPercentageField.Equals(value) <> true) Then
                    Me.TaxPercentageField = value
                    Me.RaisePropertyChanged("TaxPercentage")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TaxableAmount() As Double
            Get
                Return Me.TaxableAmountField
            End Get
            Set
                If (Me.TaxableAmountField.Equals(value) <> true) Then
                    Me.TaxableAmountField = value
                    Me.RaisePropertyChanged("TaxableAmount")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This type uses a different contract namespace from the two credit-invoice types above. The
    ''' Name and Namespace pair, not the .NET namespace, identifies it in serialized data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="QuoteAnalysisData", [Namespace]:="http://schemas.datacontract.org/2004/07/ALLALIO.Framework.DataObject.Quote")>  _
    Public Class QuoteAnalysisData
        Inherits BririFen.VQSAPI.ALLALIODataObject
        
        ''' <summary>
        ''' Char fields default to Chr(0) when they are absent from incoming data. That value
        ''' differs from a space or any printable character, so a receiver must treat it as "not
        ''' given".
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnalysisCategoryField As Char
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnalysisCodeIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnalysisCodeNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnalysisTypeField As Char
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescriptionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private QuoteHeaderIDField As Integer
        
        ''' <summary>
        ''' QuoteHeaderSystemID is stored separately from QuoteHeaderID, and nothing here relates
        ''' the two.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private QuoteHeaderSystemIDField As Integer
        
        ''' <summary>
        ''' Sequence is only carried. Nothing in this class sorts or renumbers entries by it, so
        ''' duplicate or missing sequence numbers pass through unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SequenceField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValueField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AnalysisCategory() As Char
            Get
                Return Me.AnalysisCategoryField
            End Get
            Set
                ' Char.Equals compares character values, so assigning the same character again
                ' raises nothing, and only a different one raises AnalysisCategory.
                If (Me.AnalysisCategoryField.Equals(value) <> true) Then
                    Me.AnalysisCategoryField = value
                    Me.RaisePropertyChanged("AnalysisCategory")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AnalysisCodeID() As Integer
            Get
                Return Me.AnalysisCodeIDField
            End Get
            Set
                If (Me.AnalysisCodeIDField.Equals(value) <> true) Then
                    Me.AnalysisCodeIDField = value
                    Me.RaisePropertyChanged("AnalysisCodeID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AnalysisCodeName() As String
            Get
                Return Me.AnalysisCodeNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AnalysisCodeNameField, value) <> true) Then
                    Me.AnalysisCodeNameField = value
                    Me.RaisePropertyChanged("AnalysisCodeName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AnalysisType() As Char
            Get
                Return Me.AnalysisTypeField
            End Get
            Set
                If (Me.AnalysisTypeField.Equals(value) <> true) Then
                    Me.AnalysisTypeField = value
                    Me.RaisePropertyChanged("AnalysisType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Description() As String
            Get
                Return Me.DescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DescriptionField, value) <> true) Then
                    Me.DescriptionField = value
                    Me.RaisePropertyChanged("Description")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property QuoteHeaderID() As Integer
            Get
                Return Me.QuoteHeaderIDField
            End Get
            Set
                ' Changing QuoteHeaderID does not touch QuoteHeaderSystemID or any other field.
                ' Each property notifies only about itself.
                If (Me.QuoteHeaderIDField.Equals(value) <> true) Then
                    Me.QuoteHeaderIDField = value
                    Me.RaisePropertyChanged("QuoteHeaderID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property QuoteHeaderSystemID() As Integer
            Get
                Return Me.QuoteHeaderSystemIDField
            End Get
            Set
                If (Me.QuoteHeaderSystemIDField.Equals(value) <> true) Then
                    Me.QuoteHeaderSystemIDField = value
                    Me.RaisePropertyChanged("QuoteHeaderSystemID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Sequence() As Integer
            Get
                Return Me.SequenceField
            End Get
            Set
                If (Me.SequenceField.Equals(value) <> true) Then
                    Me.SequenceField = value
                    Me.RaisePropertyChanged("Sequence")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Value() As String
            Get
                Return Me.ValueField
            End Get
            Set
                ' Inside this setter the name value resolves to the implicit setter parameter,
                ' which shadows the property Value because Visual Basic names are
                ' case-insensitive. That is why the comparison and the store below use the
                ' incoming value and do not read the property. Renaming the property or giving the
                ' setter an explicit parameter must keep these references pointing at the incoming
                ' value.
                If (Object.ReferenceEquals(Me.ValueField, value) <> true) Then
                    Me.ValueField = value
                    Me.RaisePropertyChanged("Value")
                End If
            End Set
        End Property
    End Class
    
End Namespace
