Namespace VQSAPI
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CreditInvoiceData", [Namespace]:="http://schemas.datacontract.org/2004/07/ALLALIO.Framework.DataObject.Acco"& _ 
        "unts.Sales"),  _
     System.SerializableAttribute()>  _
    Partial Public Class CreditInvoiceData
        Inherits ALLALIODataObject
        
        ''' <summary>
        ''' CreditInvoiceData is the data contract for one credit note or invoice sent to and from
        ''' the accounting service. The contract Name and Namespace in the class attribute must
        ''' match what the service uses, or no member is read or written. The namespace is one
        ''' string split across two lines with &amp; _. Partial lets another file add members to
        ''' this class without editing this one.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BalanceDueField As Double
        
        ''' <summary>
        ''' Each backing field is private and has no DataMember, so the data contract serializer
        ''' never reads it by name; the element name comes from the property. Because the class also
        ''' carries Serializable, field-based formatters such as BinaryFormatter write it under its
        ''' field name, BankDetailsField. OptionalField lets such a stream that lacks the field
        ''' still load, leaving Nothing here. Renaming a field changes that name, even though the
        ''' data contract wire name stays the same.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BankDetailsField As String
        
        ''' <summary>
        ''' A Nullable(Of Date) starts with HasValue False, so BuiltDate reads as Nothing, not
        ''' Date.MinValue, until a message or a caller supplies a date. Check HasValue before using
        ''' Value, because reading Value while it is empty throws InvalidOperationException.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BuiltDateField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClaimNoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreditNoteIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CusFullNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CustomerField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DateField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DebtorIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DebtorshipToField As String
        
        ''' <summary>
        ''' Amount fields are Doubles that start at 0.0. A message that omits DiscountAmount leaves
        ''' 0.0, the same as one that sends 0, so an absent amount cannot be told apart from a zero
        ''' amount here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DiscountAmountField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DiscountPercentageField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DiscountTypeIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DiscountTypeNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExcessAmountField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExistDebtorIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExportErrorMessageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExportStatusField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FreightAmountField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FreightTaxField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FreightTaxAmountField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FreightTaxCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FromDateField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GrandTotalField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GrossAmountField As Double
        
        ''' <summary>
        ''' ID sits beside several other Integer keys, such as CreditNoteID, DebtorID, JournalID,
        ''' QuoteHeaderID and ReferenceId. No setter links any of them, so the calling code decides
        ''' which one identifies the record.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ISInvoiceExportField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InsuranceIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InsuranceNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InternalTextField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InvoiceCategoryIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InvoiceCategoryNameField As String
        
        ''' <summary>
        ''' InvoiceHistoryData and IsInvoiceHistory are two distinct Booleans with separate wire
        ''' names. Setting one leaves the other unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InvoiceHistoryDataField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsClosedInvoiceField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsExcessInvoiceField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsGSTAccrualReportField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsInvoiceHistoryField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsMergePaymentField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsPaidDateField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsPrivateWorkField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsQuoteSummaryField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsSummaryInvoiceField As Boolean
        
        ''' <summary>
        ''' Arrays default to Nothing, not to an empty array, when the member is absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ItemListField() As CreditInvoiceItemData
        
        ''' <summary>
        ''' CreditInvoiceItemTaxData must itself be serializable by the data contract serializer for
        ''' this array to be written. Each entry goes out as one child of the ItemTaxList element,
        ''' and a Nothing array goes out as a nil element, not an empty one.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ItemTaxListField() As CreditInvoiceItemTaxData
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private JournalIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private JournalMemoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MakeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MobileField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ModelField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NettAmountField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OldDatesField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrderNoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OutStandingAmountField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PaidDateField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PaidStatusField As String
        
        ''' <summary>
        ''' The IDs keep the order in which they sit in the array, both on the wire and after
        ''' reading. Duplicates are kept as sent, because nothing here sorts the array or removes
        ''' repeats.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private QuoteBodyIDListField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private QuoteHeaderIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private QuoteHeaderSystemIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private QuoteNoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReceivedAmountField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReferenceIdField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RegoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShipViaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShippingMethodIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SourceField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SystemDataField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TaxAmountField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TaxInclusiveField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TermsField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TermsConditionIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TextField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ToDateField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Every flag in this class is a plain Boolean, not a Nullable. A flag the service left out
        ''' and a flag sent as false both read as False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private chkReceiptSelField As Boolean
        
        ''' <summary>
        ''' The two serializers write this value under different names: field-based formatters use
        ''' customer1Field, and the data contract serializer uses customer. Renaming the field
        ''' affects the first format, and changing the DataMember Name affects the second.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private customer1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private customerIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private debtorABNField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private debtorAddress1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private debtorAddress2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private debtorCompanyNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private debtorFirstNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private debtorLastNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private debtorMobileField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private debtorPhoneOneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private debtorPhoneTwoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private debtorPoseCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private debtorStateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private debtorSuburbField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private fromGridField As Boolean
        
        ''' <summary>
        ''' The DataSet is held by reference, and edits made through this reference are seen by
        ''' every holder of the same object.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private invoiceListField As System.Data.DataSet
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private invoiceTypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private isFromDashBoardField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private isReceiptField As Boolean
        
        ''' <summary>
        ''' subTotal starts at 0.0 and is never filled from ItemList, so a fresh object shows a zero
        ''' subtotal even after items are assigned.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private subTotalField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private taxOnExcessInvoiceField As Boolean
        
        ''' <summary>
        ''' The DataMember attribute sits on the property, not the field, so the data contract
        ''' serializer reads through the getter and fills the object through the setter. As a
        ''' result, change notices are raised while a message is read in. They are raised only for
        ''' members whose incoming value differs from the type default, because the setter skips
        ''' equal values.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BalanceDue() As Double
            Get
                ' Stepping into this getter, or any other accessor here, passes over it in a
                ' debugger, because the class carries DebuggerStepThrough. Put a breakpoint in the
                ' calling code to watch values move in and out.
                Return Me.BalanceDueField
            End Get
            Set
                ' Double.Equals finds NaN equal to NaN, so a second NaN assignment raises nothing,
                ' whereas the = operator never finds NaN equal. It also finds 0.0 and -0.0 equal,
                ' so setting -0.0 over 0.0 raises nothing and the field keeps 0.0. Every Double
                ' setter here behaves the same way.
                If (Me.BalanceDueField.Equals(value) <> true) Then
                    ' The field is written before the notice is raised, so a handler that reads
                    ' BalanceDue back sees the new value. Keep this order in every setter.
                    Me.BalanceDueField = value
                    ' RaisePropertyChanged comes from the base class. Its argument is a plain
                    ' string literal, so a misspelt name still compiles and reports a name that
                    ' matches no property. Every setter here passes its own VB property name
                    ' exactly, so a renamed property needs its literal renamed too.
                    Me.RaisePropertyChanged("BalanceDue")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DataMember is given no IsRequired, so it defaults to False: an incoming message may omit
        ''' BankDetails without error, and the field keeps Nothing. EmitDefaultValue defaults to
        ''' True, so a Nothing value is still written out as a nil element rather than being left
        ''' out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BankDetails() As String
            Get
                Return Me.BankDetailsField
            End Get
            Set
                ' Strings are compared by reference, not by text. Assigning a different String
                ' instance with the same text still stores it and raises the notice. Assigning ""
                ' over Nothing also counts as a change. Only the same instance, or Nothing over
                ' Nothing, is skipped. This rule holds in every String, array and DataSet setter
                ' in this class.
                If (Object.ReferenceEquals(Me.BankDetailsField, value) <> true) Then
                    Me.BankDetailsField = value
                    Me.RaisePropertyChanged("BankDetails")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' On the wire a Nullable(Of Date) with no value is a nil element, and reading that element
        ''' calls this setter with Nothing. A stored date is written as xsd dateTime text. Its
        ''' offset part follows the Kind of the Date: Utc adds Z, Local adds the local offset, and
        ''' Unspecified adds nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BuiltDate() As System.Nullable(Of Date)
            Get
                Return Me.BuiltDateField
            End Get
            Set
                ' Nullable(Of Date).Equals finds two empty values equal. Two set values are equal
                ' only when their ticks match exactly, and the Kind of the date is not compared.
                ' Setting Nothing over Nothing raises nothing, while going from a date to Nothing,
                ' or from 10:00 to 10:00:00.001, raises the notice.
                If (Me.BuiltDateField.Equals(value) <> true) Then
                    Me.BuiltDateField = value
                    Me.RaisePropertyChanged("BuiltDate")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ClaimNo is a String, so leading zeros and letters survive exactly as sent. Nothing here
        ''' parses, trims or checks it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClaimNo() As String
            Get
                Return Me.ClaimNoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ClaimNoField, value) <> true) Then
                    Me.ClaimNoField = value
                    Me.RaisePropertyChanged("ClaimNo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ID fields are Integers, so an absent member reads as 0. A value of 0 cannot be told
        ''' apart from a member the service did not send.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreditNoteID() As Integer
            Get
                Return Me.CreditNoteIDField
            End Get
            Set
                ' Integer.Equals compares by value. Assigning 42 over 42 skips both the store and
                ' the notice, while going from 42 to 0 stores 0 and reports CreditNoteID. Every
                ' Integer and Boolean setter in this class follows the same rule.
                If (Me.CreditNoteIDField.Equals(value) <> true) Then
                    Me.CreditNoteIDField = value
                    Me.RaisePropertyChanged("CreditNoteID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CusFullName() As String
            Get
                Return Me.CusFullNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CusFullNameField, value) <> true) Then
                    Me.CusFullNameField = value
                    Me.RaisePropertyChanged("CusFullName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Customer goes out as the element Customer, and the lower-case customer element belongs
        ''' to customer1. No DataMember sets an Order, so members are written in ordinal name order.
        ''' That puts Customer near the start of the message and customer much later, after ToDate
        ''' and chkReceiptSel.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Customer() As String
            Get
                Return Me.CustomerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CustomerField, value) <> true) Then
                    Me.CustomerField = value
                    Me.RaisePropertyChanged("Customer")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The brackets let the keyword Date serve as a property name. The wire element is plain
        ''' "Date", because no Name argument is given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property [Date]() As System.Nullable(Of Date)
            Get
                ' Date without brackets is always the keyword for System.DateTime, so the
                ' property's type is not affected by the property's name. Languages other than VB
                ' see a plain property called Date.
                Return Me.DateField
            End Get
            Set
                If (Me.DateField.Equals(value) <> true) Then
                    Me.DateField = value
                    ' The notice name is plain "Date" without brackets. Handlers that compare
                    ' property names must use this string.
                    Me.RaisePropertyChanged("Date")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DebtorID() As Integer
            Get
                Return Me.DebtorIDField
            End Get
            Set
                If (Me.DebtorIDField.Equals(value) <> true) Then
                    Me.DebtorIDField = value
                    Me.RaisePropertyChanged("DebtorID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DebtorshipTo() As String
            Get
                Return Me.DebtorshipToField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DebtorshipToField, value) <> true) Then
                    Me.DebtorshipToField = value
                    Me.RaisePropertyChanged("DebtorshipTo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DiscountAmount and DiscountPercentage are stored independently. Setting one does not
        ''' change the other, and nothing here checks that they agree with each other or with
        ''' DiscountTypeID.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DiscountAmount() As Double
            Get
                Return Me.DiscountAmountField
            End Get
            Set
                If (Me.DiscountAmountField.Equals(value) <> true) Then
                    Me.DiscountAmountField = value
                    Me.RaisePropertyChanged("DiscountAmount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DiscountPercentage() As Double
            Get
                Return Me.DiscountPercentageField
            End Get
            Set
                ' The two discount values are not tied together. Setting DiscountPercentage to 10
                ' on a GrossAmount of 200 leaves DiscountAmount at its old value, 0 on a fresh
                ' object, until the caller also assigns 20.
                If (Me.DiscountPercentageField.Equals(value) <> true) Then
                    Me.DiscountPercentageField = value
                    Me.RaisePropertyChanged("DiscountPercentage")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DiscountTypeID() As Integer
            Get
                Return Me.DiscountTypeIDField
            End Get
            Set
                ' DiscountTypeID and DiscountTypeName are separate members. Setting the ID does
                ' not look up or change the name, so a screen that shows the name needs both
                ' values assigned.
                If (Me.DiscountTypeIDField.Equals(value) <> true) Then
                    Me.DiscountTypeIDField = value
                    Me.RaisePropertyChanged("DiscountTypeID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DiscountTypeName() As String
            Get
                Return Me.DiscountTypeNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DiscountTypeNameField, value) <> true) Then
                    Me.DiscountTypeNameField = value
                    Me.RaisePropertyChanged("DiscountTypeName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ExcessAmount() As Double
            Get
                Return Me.ExcessAmountField
            End Get
            Set
                If (Me.ExcessAmountField.Equals(value) <> true) Then
                    Me.ExcessAmountField = value
                    Me.RaisePropertyChanged("ExcessAmount")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ExistDebtorID and DebtorID are separate members. Setting one leaves the other unchanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ExistDebtorID() As Integer
            Get
                Return Me.ExistDebtorIDField
            End Get
            Set
                If (Me.ExistDebtorIDField.Equals(value) <> true) Then
                    Me.ExistDebtorIDField = value
                    Me.RaisePropertyChanged("ExistDebtorID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ExportErrorMessage() As String
            Get
                Return Me.ExportErrorMessageField
            End Get
            Set
                ' Assigning Nothing after an error message clears the field and raises a notice,
                ' and assigning "" over Nothing raises one as well. Code that tests for no error
                ' should therefore treat both Nothing and "" as empty, for example with
                ' String.IsNullOrEmpty.
                If (Object.ReferenceEquals(Me.ExportErrorMessageField, value) <> true) Then
                    Me.ExportErrorMessageField = value
                    Me.RaisePropertyChanged("ExportErrorMessage")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ExportStatus, ExportErrorMessage and ISInvoiceExport are set independently. None of
        ''' these setters updates the others.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ExportStatus() As String
            Get
                Return Me.ExportStatusField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ExportStatusField, value) <> true) Then
                    Me.ExportStatusField = value
                    Me.RaisePropertyChanged("ExportStatus")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FreightAmount() As Double
            Get
                Return Me.FreightAmountField
            End Get
            Set
                ' No range is enforced on any amount. Negative values, zero and NaN are all stored
                ' as given, and only a repeat of the current value is skipped.
                If (Me.FreightAmountField.Equals(value) <> true) Then
                    Me.FreightAmountField = value
                    Me.RaisePropertyChanged("FreightAmount")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' FreightTax, FreightTaxAmount, FreightTaxCode and FreightAmount are four separate values.
        ''' None is derived from another in this class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FreightTax() As Double
            Get
                Return Me.FreightTaxField
            End Get
            Set
                If (Me.FreightTaxField.Equals(value) <> true) Then
                    Me.FreightTaxField = value
                    Me.RaisePropertyChanged("FreightTax")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FreightTaxAmount() As Double
            Get
                Return Me.FreightTaxAmountField
            End Get
            Set
                If (Me.FreightTaxAmountField.Equals(value) <> true) Then
                    Me.FreightTaxAmountField = value
                    Me.RaisePropertyChanged("FreightTaxAmount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FreightTaxCode() As String
            Get
                Return Me.FreightTaxCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FreightTaxCodeField, value) <> true) Then
                    Me.FreightTaxCodeField = value
                    Me.RaisePropertyChanged("FreightTaxCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' FromDate and ToDate are stored independently. Nothing here checks that FromDate is on or
        ''' before ToDate, or that either one is set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FromDate() As System.Nullable(Of Date)
            Get
                Return Me.FromDateField
            End Get
            Set
                ' Two set dates are compared by ticks alone. Midnight on one day as Local and
                ' midnight on the same day as Utc therefore compare equal, and the second
                ' assignment is skipped, so the field keeps the Kind of the first value.
                If (Me.FromDateField.Equals(value) <> true) Then
                    Me.FromDateField = value
                    Me.RaisePropertyChanged("FromDate")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' GrandTotal is stored as given. Nothing in this class recomputes it when NettAmount,
        ''' GrossAmount, TaxAmount, FreightAmount, DiscountAmount or subTotal change, so whoever
        ''' sets those must also set this.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property GrandTotal() As Double
            Get
                Return Me.GrandTotalField
            End Get
            Set
                ' Amounts are binary Doubles compared exactly. So 0.1 + 0.2 gives
                ' 0.30000000000000004, and assigning that over 0.3 counts as a change and raises
                ' the notice, even though both print as 0.30.
                If (Me.GrandTotalField.Equals(value) <> true) Then
                    Me.GrandTotalField = value
                    Me.RaisePropertyChanged("GrandTotal")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property GrossAmount() As Double
            Get
                Return Me.GrossAmountField
            End Get
            Set
                If (Me.GrossAmountField.Equals(value) <> true) Then
                    Me.GrossAmountField = value
                    Me.RaisePropertyChanged("GrossAmount")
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
        
        ''' <summary>
        ''' The wire name is "ISInvoiceExport" with two capitals, exactly as written. Since names
        ''' are case-sensitive, "IsInvoiceExport" would be a different element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ISInvoiceExport() As Boolean
            Get
                Return Me.ISInvoiceExportField
            End Get
            Set
                If (Me.ISInvoiceExportField.Equals(value) <> true) Then
                    Me.ISInvoiceExportField = value
                    Me.RaisePropertyChanged("ISInvoiceExport")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsuranceID() As Integer
            Get
                Return Me.InsuranceIDField
            End Get
            Set
                ' InsuranceID and InsuranceName are assigned separately. Changing the ID leaves
                ' the old name in place until InsuranceName is also set.
                If (Me.InsuranceIDField.Equals(value) <> true) Then
                    Me.InsuranceIDField = value
                    Me.RaisePropertyChanged("InsuranceID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsuranceName() As String
            Get
                Return Me.InsuranceNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InsuranceNameField, value) <> true) Then
                    Me.InsuranceNameField = value
                    Me.RaisePropertyChanged("InsuranceName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InternalText() As String
            Get
                Return Me.InternalTextField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InternalTextField, value) <> true) Then
                    Me.InternalTextField = value
                    Me.RaisePropertyChanged("InternalText")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InvoiceCategoryID() As Integer
            Get
                Return Me.InvoiceCategoryIDField
            End Get
            Set
                If (Me.InvoiceCategoryIDField.Equals(value) <> true) Then
                    Me.InvoiceCategoryIDField = value
                    Me.RaisePropertyChanged("InvoiceCategoryID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InvoiceCategoryName() As String
            Get
                Return Me.InvoiceCategoryNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InvoiceCategoryNameField, value) <> true) Then
                    Me.InvoiceCategoryNameField = value
                    Me.RaisePropertyChanged("InvoiceCategoryName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InvoiceHistoryData() As Boolean
            Get
                Return Me.InvoiceHistoryDataField
            End Get
            Set
                If (Me.InvoiceHistoryDataField.Equals(value) <> true) Then
                    Me.InvoiceHistoryDataField = value
                    Me.RaisePropertyChanged("InvoiceHistoryData")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsClosedInvoice() As Boolean
            Get
                Return Me.IsClosedInvoiceField
            End Get
            Set
                ' Closing is nothing more than this flag. No setter in the class reads
                ' IsClosedInvoice, so every other member can still be written while it is True.
                If (Me.IsClosedInvoiceField.Equals(value) <> true) Then
                    Me.IsClosedInvoiceField = value
                    Me.RaisePropertyChanged("IsClosedInvoice")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsExcessInvoice does not set or clear ExcessAmount, and ExcessAmount keeps its value
        ''' when this flag is False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsExcessInvoice() As Boolean
            Get
                Return Me.IsExcessInvoiceField
            End Get
            Set
                If (Me.IsExcessInvoiceField.Equals(value) <> true) Then
                    Me.IsExcessInvoiceField = value
                    Me.RaisePropertyChanged("IsExcessInvoice")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsGSTAccrualReport() As Boolean
            Get
                Return Me.IsGSTAccrualReportField
            End Get
            Set
                If (Me.IsGSTAccrualReportField.Equals(value) <> true) Then
                    Me.IsGSTAccrualReportField = value
                    Me.RaisePropertyChanged("IsGSTAccrualReport")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsInvoiceHistory() As Boolean
            Get
                Return Me.IsInvoiceHistoryField
            End Get
            Set
                If (Me.IsInvoiceHistoryField.Equals(value) <> true) Then
                    Me.IsInvoiceHistoryField = value
                    Me.RaisePropertyChanged("IsInvoiceHistory")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsMergePayment() As Boolean
            Get
                Return Me.IsMergePaymentField
            End Get
            Set
                If (Me.IsMergePaymentField.Equals(value) <> true) Then
                    Me.IsMergePaymentField = value
                    Me.RaisePropertyChanged("IsMergePayment")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsPaidDate() As Boolean
            Get
                Return Me.IsPaidDateField
            End Get
            Set
                If (Me.IsPaidDateField.Equals(value) <> true) Then
                    Me.IsPaidDateField = value
                    Me.RaisePropertyChanged("IsPaidDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsPrivateWork() As Boolean
            Get
                Return Me.IsPrivateWorkField
            End Get
            Set
                If (Me.IsPrivateWorkField.Equals(value) <> true) Then
                    Me.IsPrivateWorkField = value
                    Me.RaisePropertyChanged("IsPrivateWork")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsQuoteSummary() As Boolean
            Get
                Return Me.IsQuoteSummaryField
            End Get
            Set
                If (Me.IsQuoteSummaryField.Equals(value) <> true) Then
                    Me.IsQuoteSummaryField = value
                    Me.RaisePropertyChanged("IsQuoteSummary")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsSummaryInvoice() As Boolean
            Get
                Return Me.IsSummaryInvoiceField
            End Get
            Set
                If (Me.IsSummaryInvoiceField.Equals(value) <> true) Then
                    Me.IsSummaryInvoiceField = value
                    Me.RaisePropertyChanged("IsSummaryInvoice")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' When a message carries an empty ItemList element, reading it gives a zero-length array.
        ''' That array is a new instance, so the notice is raised. When a message has no ItemList
        ''' element at all, this setter is never called. A nil element calls the setter with
        ''' Nothing, which matches the default Nothing, so nothing is raised.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ItemList() As CreditInvoiceItemData()
            Get
                ' The getter returns the stored array itself, not a copy. A caller that writes an
                ' element through the returned array changes this object's items too, and no
                ' notice is raised for that change.
                Return Me.ItemListField
            End Get
            Set
                ' The array is compared by reference. Changing elements inside the array already
                ' held raises no notice, because the field still points at the same array. To
                ' report a change, assign a new array. Nothing is a legal value and is what a
                ' message without ItemList leaves here. Callers must test for Nothing before
                ' looping and should not expect an empty array.
                If (Object.ReferenceEquals(Me.ItemListField, value) <> true) Then
                    Me.ItemListField = value
                    Me.RaisePropertyChanged("ItemList")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ItemTaxList() As CreditInvoiceItemTaxData()
            Get
                Return Me.ItemTaxListField
            End Get
            Set
                ' ItemTaxList is held apart from ItemList. Nothing in this class keeps the two in
                ' step or checks that their lengths or contents agree. Changing one leaves the
                ' other as it was. The reference rule for arrays applies here too.
                If (Object.ReferenceEquals(Me.ItemTaxListField, value) <> true) Then
                    Me.ItemTaxListField = value
                    Me.RaisePropertyChanged("ItemTaxList")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property JournalID() As Integer
            Get
                Return Me.JournalIDField
            End Get
            Set
                If (Me.JournalIDField.Equals(value) <> true) Then
                    Me.JournalIDField = value
                    Me.RaisePropertyChanged("JournalID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property JournalMemo() As String
            Get
                Return Me.JournalMemoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.JournalMemoField, value) <> true) Then
                    Me.JournalMemoField = value
                    Me.RaisePropertyChanged("JournalMemo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Make() As String
            Get
                Return Me.MakeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MakeField, value) <> true) Then
                    Me.MakeField = value
                    Me.RaisePropertyChanged("Make")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Mobile() As String
            Get
                Return Me.MobileField
            End Get
            Set
                ' Mobile is separate from debtorMobile. Setting one leaves the other as it was,
                ' and nothing here copies a number from one to the other.
                If (Object.ReferenceEquals(Me.MobileField, value) <> true) Then
                    Me.MobileField = value
                    Me.RaisePropertyChanged("Mobile")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Model() As String
            Get
                Return Me.ModelField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ModelField, value) <> true) Then
                    Me.ModelField = value
                    Me.RaisePropertyChanged("Model")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NettAmount() As Double
            Get
                Return Me.NettAmountField
            End Get
            Set
                If (Me.NettAmountField.Equals(value) <> true) Then
                    Me.NettAmountField = value
                    Me.RaisePropertyChanged("NettAmount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Number() As String
            Get
                Return Me.NumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NumberField, value) <> true) Then
                    Me.NumberField = value
                    Me.RaisePropertyChanged("Number")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OldDates() As Boolean
            Get
                Return Me.OldDatesField
            End Get
            Set
                If (Me.OldDatesField.Equals(value) <> true) Then
                    Me.OldDatesField = value
                    Me.RaisePropertyChanged("OldDates")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OrderNo() As String
            Get
                Return Me.OrderNoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OrderNoField, value) <> true) Then
                    Me.OrderNoField = value
                    Me.RaisePropertyChanged("OrderNo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OutStandingAmount() As Double
            Get
                Return Me.OutStandingAmountField
            End Get
            Set
                ' OutStandingAmount is not derived from GrandTotal and ReceivedAmount. With
                ' GrandTotal 110 and ReceivedAmount 50 it still reads whatever was last assigned,
                ' 0 on a fresh object, until a caller sets 60.
                If (Me.OutStandingAmountField.Equals(value) <> true) Then
                    Me.OutStandingAmountField = value
                    Me.RaisePropertyChanged("OutStandingAmount")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' PaidDate and the IsPaidDate flag are separate. Setting a PaidDate does not set
        ''' IsPaidDate, and clearing it to Nothing does not clear the flag.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PaidDate() As System.Nullable(Of Date)
            Get
                Return Me.PaidDateField
            End Get
            Set
                If (Me.PaidDateField.Equals(value) <> true) Then
                    Me.PaidDateField = value
                    Me.RaisePropertyChanged("PaidDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PaidStatus() As String
            Get
                Return Me.PaidStatusField
            End Get
            Set
                ' PaidStatus is free text. It is not set from PaidDate, IsPaidDate or
                ' OutStandingAmount, so these members can disagree unless the caller keeps them in
                ' step.
                If (Object.ReferenceEquals(Me.PaidStatusField, value) <> true) Then
                    Me.PaidStatusField = value
                    Me.RaisePropertyChanged("PaidStatus")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The reference rule for arrays applies here. Changing an ID inside the held array raises
        ''' no notice. An absent member leaves Nothing rather than an empty Integer array.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property QuoteBodyIDList() As Integer()
            Get
                Return Me.QuoteBodyIDListField
            End Get
            Set
                If (Object.ReferenceEquals(Me.QuoteBodyIDListField, value) <> true) Then
                    Me.QuoteBodyIDListField = value
                    Me.RaisePropertyChanged("QuoteBodyIDList")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property QuoteHeaderID() As Integer
            Get
                Return Me.QuoteHeaderIDField
            End Get
            Set
                If (Me.QuoteHeaderIDField.Equals(value) <> true) Then
                    Me.QuoteHeaderIDField = value
                    Me.RaisePropertyChanged("QuoteHeaderID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' QuoteHeaderSystemID and QuoteHeaderID are stored separately, and neither setter touches
        ''' the other or QuoteNo.
        ''' </summary>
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
        Public Property QuoteNo() As String
            Get
                Return Me.QuoteNoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.QuoteNoField, value) <> true) Then
                    Me.QuoteNoField = value
                    Me.RaisePropertyChanged("QuoteNo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReceivedAmount() As Double
            Get
                Return Me.ReceivedAmountField
            End Get
            Set
                If (Me.ReceivedAmountField.Equals(value) <> true) Then
                    Me.ReceivedAmountField = value
                    Me.RaisePropertyChanged("ReceivedAmount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReferenceId() As Integer
            Get
                Return Me.ReferenceIdField
            End Get
            Set
                ' The wire element is ReferenceId with a lower-case d, unlike the ID endings on
                ' the other keys. It must stay exactly as written, or the service will not match
                ' the element.
                If (Me.ReferenceIdField.Equals(value) <> true) Then
                    Me.ReferenceIdField = value
                    Me.RaisePropertyChanged("ReferenceId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Rego() As String
            Get
                Return Me.RegoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RegoField, value) <> true) Then
                    Me.RegoField = value
                    Me.RaisePropertyChanged("Rego")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShipVia() As String
            Get
                Return Me.ShipViaField
            End Get
            Set
                ' ShipVia and ShippingMethodID are stored separately. Neither setter updates the
                ' other, so a method ID can sit beside a ShipVia text that does not match it.
                If (Object.ReferenceEquals(Me.ShipViaField, value) <> true) Then
                    Me.ShipViaField = value
                    Me.RaisePropertyChanged("ShipVia")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShippingMethodID() As Integer
            Get
                Return Me.ShippingMethodIDField
            End Get
            Set
                If (Me.ShippingMethodIDField.Equals(value) <> true) Then
                    Me.ShippingMethodIDField = value
                    Me.RaisePropertyChanged("ShippingMethodID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Source() As String
            Get
                Return Me.SourceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SourceField, value) <> true) Then
                    Me.SourceField = value
                    Me.RaisePropertyChanged("Source")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SystemData() As Boolean
            Get
                Return Me.SystemDataField
            End Get
            Set
                If (Me.SystemDataField.Equals(value) <> true) Then
                    Me.SystemDataField = value
                    Me.RaisePropertyChanged("SystemData")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' TaxAmount is stored as given. It is not summed from ItemTaxList or FreightTaxAmount
        ''' here, and TaxInclusive does not change how any amount is held.
        ''' </summary>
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
        Public Property TaxInclusive() As Boolean
            Get
                Return Me.TaxInclusiveField
            End Get
            Set
                If (Me.TaxInclusiveField.Equals(value) <> true) Then
                    Me.TaxInclusiveField = value
                    Me.RaisePropertyChanged("TaxInclusive")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Terms() As String
            Get
                Return Me.TermsField
            End Get
            Set
                ' Terms and TermsConditionID are held apart like the other ID and name pairs here.
                ' Assigning one leaves the other untouched.
                If (Object.ReferenceEquals(Me.TermsField, value) <> true) Then
                    Me.TermsField = value
                    Me.RaisePropertyChanged("Terms")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TermsConditionID() As Integer
            Get
                Return Me.TermsConditionIDField
            End Get
            Set
                If (Me.TermsConditionIDField.Equals(value) <> true) Then
                    Me.TermsConditionIDField = value
                    Me.RaisePropertyChanged("TermsConditionID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The Text member is plain String data with its own notice name "Text". It is separate
        ''' from InternalText and JournalMemo.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Text() As String
            Get
                Return Me.TextField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TextField, value) <> true) Then
                    Me.TextField = value
                    Me.RaisePropertyChanged("Text")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ToDate() As System.Nullable(Of Date)
            Get
                Return Me.ToDateField
            End Get
            Set
                If (Me.ToDateField.Equals(value) <> true) Then
                    Me.ToDateField = value
                    Me.RaisePropertyChanged("ToDate")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' chkReceiptSel is the first member whose name starts with a lower-case letter. With no
        ''' Order set, members are written in ordinal name order, so every capitalised name comes
        ''' before it: ToDate is written before chkReceiptSel, and ISInvoiceExport before
        ''' InsuranceID because S sorts before n. Incoming elements are expected in that same order,
        ''' and an element that arrives out of order is not matched to its member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property chkReceiptSel() As Boolean
            Get
                Return Me.chkReceiptSelField
            End Get
            Set
                If (Me.chkReceiptSelField.Equals(value) <> true) Then
                    Me.chkReceiptSelField = value
                    Me.RaisePropertyChanged("chkReceiptSel")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' On the wire this member is named "customer", while the Customer property goes out as
        ''' "Customer". Data contract names are case-sensitive, so these are two separate elements.
        ''' The VB name ends in 1 because VB names ignore case and customer would clash with
        ''' Customer. Keep Name:="customer", or the element becomes "customer1" and the service
        ''' neither fills nor reads this value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Name:="customer")>  _
        Public Property customer1() As String
            Get
                Return Me.customer1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.customer1Field, value) <> true) Then
                    Me.customer1Field = value
                    ' The change notice carries the VB name "customer1", not the wire name
                    ' "customer". Bindings and PropertyChanged handlers must listen for
                    ' "customer1".
                    Me.RaisePropertyChanged("customer1")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' customerID is an Integer separate from the Customer, customer1 and CusFullName strings.
        ''' Changing it does not update any of them.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property customerID() As Integer
            Get
                Return Me.customerIDField
            End Get
            Set
                ' The wire name is customerID with a lower-case c. VB ignores case, so VB code
                ' that writes CustomerID still resolves to this property, but the element always
                ' stays customerID.
                If (Me.customerIDField.Equals(value) <> true) Then
                    Me.customerIDField = value
                    Me.RaisePropertyChanged("customerID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The debtor fields from here on are separate strings. Each raises its own notice, so a
        ''' screen showing a whole address gets one notice per line changed.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property debtorABN() As String
            Get
                Return Me.debtorABNField
            End Get
            Set
                ' The ABN is kept as the String given. Spaces and punctuation are not stripped,
                ' and no format or check digit is tested here.
                If (Object.ReferenceEquals(Me.debtorABNField, value) <> true) Then
                    Me.debtorABNField = value
                    Me.RaisePropertyChanged("debtorABN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property debtorAddress1() As String
            Get
                Return Me.debtorAddress1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.debtorAddress1Field, value) <> true) Then
                    Me.debtorAddress1Field = value
                    Me.RaisePropertyChanged("debtorAddress1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property debtorAddress2() As String
            Get
                Return Me.debtorAddress2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.debtorAddress2Field, value) <> true) Then
                    Me.debtorAddress2Field = value
                    Me.RaisePropertyChanged("debtorAddress2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property debtorCompanyName() As String
            Get
                Return Me.debtorCompanyNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.debtorCompanyNameField, value) <> true) Then
                    Me.debtorCompanyNameField = value
                    Me.RaisePropertyChanged("debtorCompanyName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' debtorFirstName, debtorLastName and debtorCompanyName are held apart. Nothing here
        ''' builds a full name from them or from CusFullName.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property debtorFirstName() As String
            Get
                Return Me.debtorFirstNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.debtorFirstNameField, value) <> true) Then
                    Me.debtorFirstNameField = value
                    Me.RaisePropertyChanged("debtorFirstName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property debtorLastName() As String
            Get
                Return Me.debtorLastNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.debtorLastNameField, value) <> true) Then
                    Me.debtorLastNameField = value
                    Me.RaisePropertyChanged("debtorLastName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property debtorMobile() As String
            Get
                Return Me.debtorMobileField
            End Get
            Set
                If (Object.ReferenceEquals(Me.debtorMobileField, value) <> true) Then
                    Me.debtorMobileField = value
                    Me.RaisePropertyChanged("debtorMobile")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property debtorPhoneOne() As String
            Get
                Return Me.debtorPhoneOneField
            End Get
            Set
                ' debtorPhoneOne, debtorPhoneTwo and debtorMobile are three separate strings.
                ' Nothing here picks among them or moves a value across when one of them is empty.
                If (Object.ReferenceEquals(Me.debtorPhoneOneField, value) <> true) Then
                    Me.debtorPhoneOneField = value
                    Me.RaisePropertyChanged("debtorPhoneOne")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property debtorPhoneTwo() As String
            Get
                Return Me.debtorPhoneTwoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.debtorPhoneTwoField, value) <> true) Then
                    Me.debtorPhoneTwoField = value
                    Me.RaisePropertyChanged("debtorPhoneTwo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' No Name argument is given, so the wire element is named exactly as the property,
        ''' spelling and case included. Renaming this or any other property without a Name argument
        ''' renames the element the service expects.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property debtorPoseCode() As String
            Get
                Return Me.debtorPoseCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.debtorPoseCodeField, value) <> true) Then
                    Me.debtorPoseCodeField = value
                    Me.RaisePropertyChanged("debtorPoseCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property debtorState() As String
            Get
                Return Me.debtorStateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.debtorStateField, value) <> true) Then
                    Me.debtorStateField = value
                    Me.RaisePropertyChanged("debtorState")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property debtorSuburb() As String
            Get
                Return Me.debtorSuburbField
            End Get
            Set
                If (Object.ReferenceEquals(Me.debtorSuburbField, value) <> true) Then
                    Me.debtorSuburbField = value
                    Me.RaisePropertyChanged("debtorSuburb")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean setters compare by value, so assigning False to a field already False raises
        ''' nothing. That is also the state a message without this member leaves.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property fromGrid() As Boolean
            Get
                Return Me.fromGridField
            End Get
            Set
                If (Me.fromGridField.Equals(value) <> true) Then
                    Me.fromGridField = value
                    Me.RaisePropertyChanged("fromGrid")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' invoiceList carries a whole DataSet inside the message and is compared by reference.
        ''' Adding, removing or editing its tables and rows raises no notice here, so only assigning
        ''' a different DataSet instance does. A message without this member leaves Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property invoiceList() As System.Data.DataSet
            Get
                Return Me.invoiceListField
            End Get
            Set
                ' A DataSet member is written with its schema and data inside the element, so a
                ' large set makes the message large. Assigning Nothing sends a nil element in its
                ' place, and reading a nil element back leaves Nothing.
                If (Object.ReferenceEquals(Me.invoiceListField, value) <> true) Then
                    Me.invoiceListField = value
                    Me.RaisePropertyChanged("invoiceList")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property invoiceType() As String
            Get
                Return Me.invoiceTypeField
            End Get
            Set
                ' invoiceType is a free String. It is not tied to isReceipt, IsExcessInvoice or
                ' the other flags, so the type text and a flag can say different things.
                If (Object.ReferenceEquals(Me.invoiceTypeField, value) <> true) Then
                    Me.invoiceTypeField = value
                    Me.RaisePropertyChanged("invoiceType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property isFromDashBoard() As Boolean
            Get
                Return Me.isFromDashBoardField
            End Get
            Set
                If (Me.isFromDashBoardField.Equals(value) <> true) Then
                    Me.isFromDashBoardField = value
                    Me.RaisePropertyChanged("isFromDashBoard")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property isReceipt() As Boolean
            Get
                Return Me.isReceiptField
            End Get
            Set
                If (Me.isReceiptField.Equals(value) <> true) Then
                    Me.isReceiptField = value
                    Me.RaisePropertyChanged("isReceipt")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' subTotal is stored as given and is not derived from ItemList. Its lower-case wire name
        ''' "subTotal" must stay as written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property subTotal() As Double
            Get
                Return Me.subTotalField
            End Get
            Set
                ' Nothing is rounded here. 100 / 3 is stored as 33.333333333333336, and assigning
                ' Math.Round(100 / 3, 2) afterwards counts as a change, because 33.33 is a
                ' different Double.
                If (Me.subTotalField.Equals(value) <> true) Then
                    Me.subTotalField = value
                    Me.RaisePropertyChanged("subTotal")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' taxOnExcessInvoice is stored apart from IsExcessInvoice and ExcessAmount. Setting it
        ''' changes neither.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property taxOnExcessInvoice() As Boolean
            Get
                ' Every member here follows the same read, compare, store, notify pattern. A new
                ' member should copy it: a private field with OptionalField, and a property with
                ' DataMember whose setter compares with Equals for value types and ReferenceEquals
                ' for reference types, then raises the notice with its exact property name.
                Return Me.taxOnExcessInvoiceField
            End Get
            Set
                If (Me.taxOnExcessInvoiceField.Equals(value) <> true) Then
                    Me.taxOnExcessInvoiceField = value
                    Me.RaisePropertyChanged("taxOnExcessInvoice")
                End If
            End Set
        End Property
    End Class
    
End Namespace
