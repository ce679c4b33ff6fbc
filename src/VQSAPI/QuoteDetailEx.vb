Namespace VQSAPI
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="QuoteDetailEx", [Namespace]:="http://schemas.datacontract.org/2004/07/ALLALIO.Framework.Quote"),  _
     System.SerializableAttribute()>  _
    Partial Public Class QuoteDetailEx
        Inherits VQSAPI.ALLALIODataObject
        
        ''' <summary>
        ''' This class carries both DataContractAttribute and SerializableAttribute.
        ''' DataContractSerializer reads and writes only the DataMember properties below, under the
        ''' contract name QuoteDetailEx and the namespace given, and these must match what the
        ''' service uses. OptionalFieldAttribute on each backing field lets a field-based formatter
        ''' such as BinaryFormatter read a stream that lacks that field. The field then keeps its
        ''' default: Nothing for strings, arrays and the DataTable, 0 for numbers, False for flags
        ''' and Date.MinValue for dates. The class is partial and marked as generated, so members
        ''' added by hand belong in another partial file of the same class.
        ''' DebuggerStepThroughAttribute makes the debugger step over these accessors instead of
        ''' into them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActualInField As Date
        
        ''' <summary>
        ''' ActualOutField holds Date.MinValue until it is set. Nothing in this class orders it
        ''' against ActualInField, so ActualOut can read earlier than ActualIn, or stay at
        ''' Date.MinValue while ActualIn holds a real time.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActualOutField As Date
        
        ''' <summary>
        ''' A field-based formatter such as BinaryFormatter restores this and every other backing
        ''' field directly, so on that path no setter runs and RaisePropertyChanged is not called.
        ''' DataContractSerializer, by contrast, assigns each data member through its property.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AssessingCompanyField As String
        
        ''' <summary>
        ''' AssessorField is Nothing until set, so reading Assessor on a new object gives Nothing,
        ''' not an empty string. A caller that calls a String method on the result must test for
        ''' Nothing first.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AssessorField As String
        
        ''' <summary>
        ''' AssessorMobile, AssessorPhone, AssessorPhoneNo1 and AssessorPhoneNo2 each have their own
        ''' field. Writing one leaves the other three as they were, and no setter copies or
        ''' reformats a value between them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AssessorMobileField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AssessorPhoneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AssessorPhoneNo1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AssessorPhoneNo2Field As String
        
        ''' <summary>
        ''' ClaimNo accepts any text, including Nothing. The setter checks neither length nor
        ''' format, so any validation has to happen before the value is assigned.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClaimNoField As String
        
        ''' <summary>
        ''' An unset integer field reads as 0, which is the same as a 0 sent by the service. This
        ''' applies to every ID and number in this class, so 0 cannot tell "not sent" apart from
        ''' "sent as zero".
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClaimTypeIDField As Integer
        
        ''' <summary>
        ''' The property name Colour, with its spelling, is also the element name on the wire. A
        ''' property spelt Color would not receive the value the service sends under Colour.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColourField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CompanyNameField As String
        
        ''' <summary>
        ''' CreditInvoiceIDField and PrivateCreditInvoiceIDField are two separate integers. Setting
        ''' one leaves the other at its old value, which is 0 on a new object.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreditInvoiceIDField As Integer
        
        ''' <summary>
        ''' Customer, FirstName, LastName and CustomerSearchName are four independent strings. No
        ''' setter builds one from the others, so changing FirstName leaves Customer and
        ''' CustomerSearchName as they were, and setting Customer does not split it into names.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CustomerField As String
        
        ''' <summary>
        ''' Despite the name, the digits-only values are stored exactly as given; no setter here
        ''' strips other characters. Each is also independent of CustomerPhone, which is kept in its
        ''' own field.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CustomerDigitsOnlyMobileField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CustomerDigitsOnlyPhoneNoOneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CustomerDigitsOnlyPhoneNoTwoField As String
        
        ''' <summary>
        ''' CustomerEmail is stored exactly as given. No setter here checks its format or trims it,
        ''' so a value with leading or trailing spaces keeps them and is serialized with them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CustomerEmailField As String
        
        ''' <summary>
        ''' CustomerID is an Integer kept apart from the Customer string. Assigning a new CustomerID
        ''' does not clear or reload Customer, FirstName, LastName or any customer phone field.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CustomerIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CustomerPhoneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CustomerSearchNameField As String
        
        ''' <summary>
        ''' Backing field for the bracketed [Date] property. When the value was not sent it holds
        ''' Date.MinValue, the same as the other Date fields here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DateField As Date
        
        ''' <summary>
        ''' DateAssessed and DateAuthorised, like the other Date fields, keep the full tick count,
        ''' so the time of day is stored along with the day. Nothing here truncates a value to
        ''' midnight.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DateAssessedField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DateAuthorisedField As Date
        
        ''' <summary>
        ''' Driver, DriverLicense and DriverPhone are independent of Customer and its phone fields.
        ''' No setter copies the customer's values into them or the other way round.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DriverField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DriverLicenseField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DriverPhoneField As String
        
        ''' <summary>
        ''' EmpID and EstimatorName are stored apart. Changing EmpID does not look up, fill in or
        ''' clear EstimatorName.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmpIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstimatorNameField As String
        
        ''' <summary>
        ''' Excess is a Double and OwnerContribution a Decimal, so their setters treat near-equal
        ''' values differently. See the notes on each setter.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExcessField As Double
        
        ''' <summary>
        ''' ExcessInvoiceNumber is a string kept apart from the Double Excess and from
        ''' QuoteInvoiceNumber. Setting the Excess amount neither sets nor clears either number.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExcessInvoiceNumberField As String
        
        ''' <summary>
        ''' ExpectedIn and ExpectedOut are independent of ActualIn and ActualOut. Setting an actual
        ''' time leaves the expected time unchanged, and no ordering between the four is checked.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExpectedInField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExpectedOutField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FirstNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GatewayIDField As Integer
        
        ''' <summary>
        ''' HaveAdditional starts False. Because Boolean.Equals compares values, setting False on a
        ''' new object raises no event; only the first assignment of True does.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HaveAdditionalField As Boolean
        
        ''' <summary>
        ''' ISBookedIn and ISNotBookedIn are separate fields with separate setters. Nothing in this
        ''' class keeps one the opposite of the other, so both can be True or both False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ISBookedInField As Boolean
        
        ''' <summary>
        ''' ISInProgress starts False and is not tied to ISBookedIn, ISInvoiced or ISPaid. Every IS
        ''' flag can be True at the same time, because no setter reads another flag.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ISInProgressField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ISInProgressInvoiceField As Boolean
        
        ''' <summary>
        ''' ISInvoiced and ISUnInvoiced, like ISInProgressInvoice and ISPaid, are set independently.
        ''' No setter here changes one flag because another changed.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ISInvoicedField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ISNotBookedInField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ISPaidField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ISUnInvoicedField As Boolean
        
        ''' <summary>
        ''' Insurance, InsuranceID and the two InsuranceDigitsOnly strings are separate fields.
        ''' Setting InsuranceID does not fill in Insurance or its phone values.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InsuranceField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InsuranceDigitsOnlyPhoneNoOneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InsuranceDigitsOnlyPhoneNoTwoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InsuranceIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsAudatexField As Boolean
        
        ''' <summary>
        ''' IsSearchResult is serialized like every other member, because its property carries
        ''' DataMemberAttribute too. Its value travels with the rest of the object whenever the
        ''' object is written.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsSearchResultField As Boolean
        
        ''' <summary>
        ''' JobID and JobNo are kept apart, one Integer and one String. Changing JobID leaves JobNo
        ''' and JobProcessStatus untouched.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private JobIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private JobNoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private JobProcessStatusField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LastNameField As String
        
        ''' <summary>
        ''' LockedField starts False. A new object, or one read from a stream that lacks the Locked
        ''' element, therefore reads as unlocked.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LockedField As Boolean
        
        ''' <summary>
        ''' Make and MakeID, like Model and ModelID, are pairs made of a String and an Integer, each
        ''' in its own field. Setting MakeID does not change Make, and setting Make does not change
        ''' MakeID.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MakeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MakeIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ModelField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ModelIDField As Integer
        
        ''' <summary>
        ''' Number is an Integer and QuoteNumber a String, stored apart. Neither setter updates the
        ''' other, so Number can read 0 while QuoteNumber holds text.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumberField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrderNoField As String
        
        ''' <summary>
        ''' A Decimal holds base-ten fractions exactly, so 0.1 stored here reads back as 0.1. The
        ''' Double Excess, by contrast, holds only the nearest binary value to what was assigned.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OwnerContributionField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PolicyNoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PrivateCreditInvoiceIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private QAReferenceField As String
        
        ''' <summary>
        ''' QuoteAnalysisDataListField starts as Nothing, which differs from an empty array. A For
        ''' Each over QuoteAnalysisDataList on a new object needs a Nothing check, while an empty
        ''' array simply loops zero times.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private QuoteAnalysisDataListField() As QuoteAnalysisData
        
        ''' <summary>
        ''' QuoteBodyID, QuoteHeaderID and QuoteHeaderSystemID are three independent integers. No
        ''' setter derives one from another or checks that they agree.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private QuoteBodyIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private QuoteHeaderIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private QuoteHeaderSystemIDField As Integer
        
        ''' <summary>
        ''' QuoteInvoiceDate is stored apart from ISInvoiced. Setting the date leaves the flag as it
        ''' was, and the flag can be True while the date is still Date.MinValue.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private QuoteInvoiceDateField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private QuoteInvoiceNumberField As String
        
        ''' <summary>
        ''' The list and the single QuoteInvoiceNumber are stored apart. Setting one never updates
        ''' the other, and the list may be Nothing while the single number is set.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private QuoteInvoiceNumberListField() As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private QuoteNumberField As String
        
        ''' <summary>
        ''' QuoteStatus and JobProcessStatus are free text. No setter limits them to a fixed set of
        ''' values, so any spelling or letter case is stored as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private QuoteStatusField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RateIDField As Integer
        
        ''' <summary>
        ''' RegoNo, TagNo and VIN are stored as given, with no change of case, so "abc" and "ABC"
        ''' are different values. Since the setters compare references, even identical text in a new
        ''' string instance counts as a change.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RegoNoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TagNoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VINField As String
        
        ''' <summary>
        ''' VehicleID is not linked to Make, Model, RegoNo or VIN. Changing it leaves those fields
        ''' as they were.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VehicleIDField As Integer
        
        ''' <summary>
        ''' invoiceListField holds a DataTable reference and is Nothing until set. DataTable
        ''' implements IXmlSerializable, so DataContractSerializer writes it through the table's own
        ''' XML support rather than member by member.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private invoiceListField As System.Data.DataTable
        
        ''' <summary>
        ''' With no Name given, each data member takes the property name as its element name.
        ''' Renaming a property, or changing its case, changes the expected element, and the
        ''' service's value would no longer be read into it. Every setter follows one pattern:
        ''' compare, store, then call RaisePropertyChanged with the property name as a literal
        ''' string. A misspelt string still compiles, but listeners keyed on the real name would not
        ''' be told.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ActualIn() As Date
            Get
                ' Getters here return the field as stored, with no copy, default or fallback. A
                ' Date property read before any set gives Date.MinValue rather than Nothing,
                ' because Date is a value type.
                Return Me.ActualInField
            End Get
            Set
                ' Date.Equals compares ticks only and ignores Kind. A value with the same ticks
                ' but a different Kind, such as Utc in place of Local, is neither stored nor
                ' reported. The field is assigned before RaisePropertyChanged so that a handler
                ' reading ActualIn back sees the new value. Swapping the two lines would show the
                ' handler the old one.
                If (Me.ActualInField.Equals(value) <> True) Then
                    Me.ActualInField = value
                    Me.RaisePropertyChanged("ActualIn")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ActualOut() As Date
            Get
                Return Me.ActualOutField
            End Get
            Set
                ' This uses the same tick comparison as ActualIn. For example, a value one
                ' millisecond later than the stored one differs by 10,000 ticks, so it is stored
                ' and the event is raised.
                If (Me.ActualOutField.Equals(value) <> True) Then
                    Me.ActualOutField = value
                    ' RaisePropertyChanged is called only after the field is assigned. If that
                    ' call throws, ActualOut already holds the new value.
                    Me.RaisePropertyChanged("ActualOut")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AssessingCompany() As String
            Get
                Return Me.AssessingCompanyField
            End Get
            Set
                ' String setters compare references, not text. A new string with the same
                ' characters is still stored and still raises the event, so a screen that writes
                ' back what it read can report a change where nothing differs. Only the same
                ' instance, or Nothing over Nothing, is skipped.
                If (Object.ReferenceEquals(Me.AssessingCompanyField, value) <> True) Then
                    Me.AssessingCompanyField = value
                    Me.RaisePropertyChanged("AssessingCompany")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Assessor() As String
            Get
                Return Me.AssessorField
            End Get
            Set
                ' Assigning Nothing over stored text clears Assessor: the references differ, so
                ' Nothing is stored and the event is raised. Listeners must therefore cope with a
                ' Nothing value.
                If (Object.ReferenceEquals(Me.AssessorField, value) <> True) Then
                    Me.AssessorField = value
                    Me.RaisePropertyChanged("Assessor")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AssessorMobile() As String
            Get
                Return Me.AssessorMobileField
            End Get
            Set
                ' String literals with the same text in one assembly share a single interned
                ' instance. Assigning the same literal to AssessorMobile twice in a row raises the
                ' event only the first time.
                If (Object.ReferenceEquals(Me.AssessorMobileField, value) <> True) Then
                    Me.AssessorMobileField = value
                    Me.RaisePropertyChanged("AssessorMobile")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AssessorPhone() As String
            Get
                Return Me.AssessorPhoneField
            End Get
            Set
                ' The field keeps the caller's own string reference. .NET strings are immutable,
                ' so later code cannot change the stored text through that reference and must go
                ' through this setter.
                If (Object.ReferenceEquals(Me.AssessorPhoneField, value) <> True) Then
                    Me.AssessorPhoneField = value
                    Me.RaisePropertyChanged("AssessorPhone")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AssessorPhoneNo1() As String
            Get
                Return Me.AssessorPhoneNo1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.AssessorPhoneNo1Field, value) <> True) Then
                    Me.AssessorPhoneNo1Field = value
                    Me.RaisePropertyChanged("AssessorPhoneNo1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AssessorPhoneNo2() As String
            Get
                Return Me.AssessorPhoneNo2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.AssessorPhoneNo2Field, value) <> True) Then
                    Me.AssessorPhoneNo2Field = value
                    Me.RaisePropertyChanged("AssessorPhoneNo2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClaimNo() As String
            Get
                Return Me.ClaimNoField
            End Get
            Set
                ' No trimming happens before the comparison or the store, so "A1 " and "A1" are
                ' different values and both are kept exactly as written.
                If (Object.ReferenceEquals(Me.ClaimNoField, value) <> True) Then
                    Me.ClaimNoField = value
                    Me.RaisePropertyChanged("ClaimNo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClaimTypeID() As Integer
            Get
                Return Me.ClaimTypeIDField
            End Get
            Set
                ' Integer.Equals compares values. Setting ClaimTypeID to 3 twice raises the event
                ' once, and setting 0 on a new object raises nothing because the field already
                ' holds 0.
                If (Me.ClaimTypeIDField.Equals(value) <> True) Then
                    Me.ClaimTypeIDField = value
                    Me.RaisePropertyChanged("ClaimTypeID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Colour() As String
            Get
                Return Me.ColourField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ColourField, value) <> True) Then
                    Me.ColourField = value
                    Me.RaisePropertyChanged("Colour")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CompanyName() As String
            Get
                Return Me.CompanyNameField
            End Get
            Set
                ' CompanyName is a separate string from AssessingCompany and Insurance. Setting
                ' any one of them leaves the other two unchanged.
                If (Object.ReferenceEquals(Me.CompanyNameField, value) <> True) Then
                    Me.CompanyNameField = value
                    Me.RaisePropertyChanged("CompanyName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreditInvoiceID() As Integer
            Get
                Return Me.CreditInvoiceIDField
            End Get
            Set
                ' Any Integer is accepted, including negative values. Setting -1 over 0 stores -1
                ' and raises the event like any other change.
                If (Me.CreditInvoiceIDField.Equals(value) <> True) Then
                    Me.CreditInvoiceIDField = value
                    Me.RaisePropertyChanged("CreditInvoiceID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Customer() As String
            Get
                Return Me.CustomerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CustomerField, value) <> True) Then
                    Me.CustomerField = value
                    Me.RaisePropertyChanged("Customer")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CustomerDigitsOnlyMobile() As String
            Get
                Return Me.CustomerDigitsOnlyMobileField
            End Get
            Set
                ' Because no setter strips non-digits, "04-12" is stored with its dash. A later
                ' assignment of "0412" is a change, even though the digits match.
                If (Object.ReferenceEquals(Me.CustomerDigitsOnlyMobileField, value) <> True) Then
                    Me.CustomerDigitsOnlyMobileField = value
                    Me.RaisePropertyChanged("CustomerDigitsOnlyMobile")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CustomerDigitsOnlyPhoneNoOne() As String
            Get
                Return Me.CustomerDigitsOnlyPhoneNoOneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CustomerDigitsOnlyPhoneNoOneField, value) <> True) Then
                    Me.CustomerDigitsOnlyPhoneNoOneField = value
                    Me.RaisePropertyChanged("CustomerDigitsOnlyPhoneNoOne")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CustomerDigitsOnlyPhoneNoTwo() As String
            Get
                Return Me.CustomerDigitsOnlyPhoneNoTwoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CustomerDigitsOnlyPhoneNoTwoField, value) <> True) Then
                    Me.CustomerDigitsOnlyPhoneNoTwoField = value
                    Me.RaisePropertyChanged("CustomerDigitsOnlyPhoneNoTwo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CustomerEmail() As String
            Get
                Return Me.CustomerEmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CustomerEmailField, value) <> True) Then
                    Me.CustomerEmailField = value
                    Me.RaisePropertyChanged("CustomerEmail")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CustomerID() As Integer
            Get
                Return Me.CustomerIDField
            End Get
            Set
                ' When DataContractSerializer reads CustomerID, it assigns through this setter, so
                ' the compare and the RaisePropertyChanged call also run while reading. An
                ' incoming 0 matches the default and raises nothing, while any other value raises
                ' the event.
                If (Me.CustomerIDField.Equals(value) <> True) Then
                    Me.CustomerIDField = value
                    Me.RaisePropertyChanged("CustomerID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CustomerPhone() As String
            Get
                Return Me.CustomerPhoneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CustomerPhoneField, value) <> True) Then
                    Me.CustomerPhoneField = value
                    Me.RaisePropertyChanged("CustomerPhone")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CustomerSearchName() As String
            Get
                Return Me.CustomerSearchNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CustomerSearchNameField, value) <> True) Then
                    Me.CustomerSearchNameField = value
                    Me.RaisePropertyChanged("CustomerSearchName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Date is a Visual Basic keyword, so the property name is bracketed. The data member name
        ''' and the name passed to RaisePropertyChanged are both the plain "Date".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property [Date]() As Date
            Get
                Return Me.DateField
            End Get
            Set
                ' This uses the same tick comparison. Assigning Date.Today over a stored
                ' DateTime.Now value stores midnight and raises the event, because the time-of-day
                ' ticks differ, unless the stored time was exactly midnight.
                If (Me.DateField.Equals(value) <> True) Then
                    Me.DateField = value
                    Me.RaisePropertyChanged("Date")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DateAssessed() As Date
            Get
                Return Me.DateAssessedField
            End Get
            Set
                ' Date.MinValue is an ordinary value here. Assigning it over a stored date stores
                ' it and raises the event, and this is how the field returns to its unset state
                ' through the property.
                If (Me.DateAssessedField.Equals(value) <> True) Then
                    Me.DateAssessedField = value
                    Me.RaisePropertyChanged("DateAssessed")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DateAuthorised() As Date
            Get
                Return Me.DateAuthorisedField
            End Get
            Set
                ' No order is checked against DateAssessed. DateAuthorised can be set earlier than
                ' DateAssessed, or set while DateAssessed is still Date.MinValue.
                If (Me.DateAuthorisedField.Equals(value) <> True) Then
                    Me.DateAuthorisedField = value
                    Me.RaisePropertyChanged("DateAuthorised")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Driver() As String
            Get
                Return Me.DriverField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DriverField, value) <> True) Then
                    Me.DriverField = value
                    Me.RaisePropertyChanged("Driver")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DriverLicense() As String
            Get
                Return Me.DriverLicenseField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DriverLicenseField, value) <> True) Then
                    Me.DriverLicenseField = value
                    Me.RaisePropertyChanged("DriverLicense")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DriverPhone() As String
            Get
                Return Me.DriverPhoneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DriverPhoneField, value) <> True) Then
                    Me.DriverPhoneField = value
                    Me.RaisePropertyChanged("DriverPhone")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EmpID() As Integer
            Get
                Return Me.EmpIDField
            End Get
            Set
                If (Me.EmpIDField.Equals(value) <> True) Then
                    Me.EmpIDField = value
                    Me.RaisePropertyChanged("EmpID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstimatorName() As String
            Get
                Return Me.EstimatorNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EstimatorNameField, value) <> True) Then
                    Me.EstimatorNameField = value
                    Me.RaisePropertyChanged("EstimatorName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Excess() As Double
            Get
                Return Me.ExcessField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN, unlike the = operator, and treats 0.0
                ' as equal to -0.0. Setting NaN over NaN raises nothing. Setting -0.0 over a
                ' stored 0.0 leaves the field at 0.0 with no event.
                If (Me.ExcessField.Equals(value) <> True) Then
                    ' Double.Equals is exact, not tolerant. 0.1 + 0.2 evaluates to
                    ' 0.30000000000000004, which does not equal a stored 0.3, so that assignment
                    ' stores the new value and raises the event, although both print as 0.30 with
                    ' two decimal places.
                    Me.ExcessField = value
                    Me.RaisePropertyChanged("Excess")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ExcessInvoiceNumber() As String
            Get
                Return Me.ExcessInvoiceNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ExcessInvoiceNumberField, value) <> True) Then
                    Me.ExcessInvoiceNumberField = value
                    Me.RaisePropertyChanged("ExcessInvoiceNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ExpectedIn() As Date
            Get
                Return Me.ExpectedInField
            End Get
            Set
                ' Date.Equals ignores Kind but not ticks. An ExpectedIn converted with ToLocalTime
                ' differs in ticks whenever the local offset is not zero, so writing it back
                ' counts as a change.
                If (Me.ExpectedInField.Equals(value) <> True) Then
                    Me.ExpectedInField = value
                    Me.RaisePropertyChanged("ExpectedIn")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ExpectedOut() As Date
            Get
                Return Me.ExpectedOutField
            End Get
            Set
                If (Me.ExpectedOutField.Equals(value) <> True) Then
                    Me.ExpectedOutField = value
                    Me.RaisePropertyChanged("ExpectedOut")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FirstName() As String
            Get
                Return Me.FirstNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FirstNameField, value) <> True) Then
                    Me.FirstNameField = value
                    Me.RaisePropertyChanged("FirstName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property GatewayID() As Integer
            Get
                Return Me.GatewayIDField
            End Get
            Set
                ' GatewayID stores Integer.MinValue or Integer.MaxValue like any other value. The
                ' property does no range check and no arithmetic, so it cannot overflow.
                If (Me.GatewayIDField.Equals(value) <> True) Then
                    Me.GatewayIDField = value
                    Me.RaisePropertyChanged("GatewayID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HaveAdditional() As Boolean
            Get
                Return Me.HaveAdditionalField
            End Get
            Set
                If (Me.HaveAdditionalField.Equals(value) <> True) Then
                    Me.HaveAdditionalField = value
                    Me.RaisePropertyChanged("HaveAdditional")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ISBookedIn() As Boolean
            Get
                Return Me.ISBookedInField
            End Get
            Set
                ' Setting ISBookedIn does not touch ISNotBookedIn. A caller that keeps them
                ' opposite must set both, and each set raises its own event. Between the two
                ' assignments, a listener can see the flags disagree.
                If (Me.ISBookedInField.Equals(value) <> True) Then
                    Me.ISBookedInField = value
                    Me.RaisePropertyChanged("ISBookedIn")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ISInProgress() As Boolean
            Get
                Return Me.ISInProgressField
            End Get
            Set
                If (Me.ISInProgressField.Equals(value) <> True) Then
                    Me.ISInProgressField = value
                    Me.RaisePropertyChanged("ISInProgress")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ISInProgressInvoice() As Boolean
            Get
                Return Me.ISInProgressInvoiceField
            End Get
            Set
                If (Me.ISInProgressInvoiceField.Equals(value) <> True) Then
                    Me.ISInProgressInvoiceField = value
                    Me.RaisePropertyChanged("ISInProgressInvoice")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ISInvoiced() As Boolean
            Get
                Return Me.ISInvoicedField
            End Get
            Set
                ' Setting ISInvoiced to True does not fill QuoteInvoiceNumber, QuoteInvoiceDate,
                ' QuoteInvoiceNumberList or invoiceList. Those keep whatever they held before.
                If (Me.ISInvoicedField.Equals(value) <> True) Then
                    Me.ISInvoicedField = value
                    Me.RaisePropertyChanged("ISInvoiced")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ISNotBookedIn() As Boolean
            Get
                Return Me.ISNotBookedInField
            End Get
            Set
                If (Me.ISNotBookedInField.Equals(value) <> True) Then
                    Me.ISNotBookedInField = value
                    Me.RaisePropertyChanged("ISNotBookedIn")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ISPaid() As Boolean
            Get
                Return Me.ISPaidField
            End Get
            Set
                ' ISPaid can be set True while ISInvoiced is False. No setter here checks the
                ' order in which these states are reached.
                If (Me.ISPaidField.Equals(value) <> True) Then
                    Me.ISPaidField = value
                    Me.RaisePropertyChanged("ISPaid")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ISUnInvoiced() As Boolean
            Get
                Return Me.ISUnInvoicedField
            End Get
            Set
                If (Me.ISUnInvoicedField.Equals(value) <> True) Then
                    Me.ISUnInvoicedField = value
                    Me.RaisePropertyChanged("ISUnInvoiced")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Insurance() As String
            Get
                Return Me.InsuranceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InsuranceField, value) <> True) Then
                    ' Insurance is stored at any length. An empty string assigned over Nothing
                    ' counts as a change, because the two are different references.
                    Me.InsuranceField = value
                    Me.RaisePropertyChanged("Insurance")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsuranceDigitsOnlyPhoneNoOne() As String
            Get
                Return Me.InsuranceDigitsOnlyPhoneNoOneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InsuranceDigitsOnlyPhoneNoOneField, value) <> True) Then
                    Me.InsuranceDigitsOnlyPhoneNoOneField = value
                    Me.RaisePropertyChanged("InsuranceDigitsOnlyPhoneNoOne")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsuranceDigitsOnlyPhoneNoTwo() As String
            Get
                Return Me.InsuranceDigitsOnlyPhoneNoTwoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InsuranceDigitsOnlyPhoneNoTwoField, value) <> True) Then
                    Me.InsuranceDigitsOnlyPhoneNoTwoField = value
                    Me.RaisePropertyChanged("InsuranceDigitsOnlyPhoneNoTwo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsuranceID() As Integer
            Get
                Return Me.InsuranceIDField
            End Get
            Set
                If (Me.InsuranceIDField.Equals(value) <> True) Then
                    Me.InsuranceIDField = value
                    Me.RaisePropertyChanged("InsuranceID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsAudatex and IsSearchResult are spelt with "Is", while the status flags use "IS". Each
        ''' spelling is that member's element name, so making them uniform would stop the service's
        ''' values from reaching the renamed properties.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsAudatex() As Boolean
            Get
                Return Me.IsAudatexField
            End Get
            Set
                If (Me.IsAudatexField.Equals(value) <> True) Then
                    Me.IsAudatexField = value
                    Me.RaisePropertyChanged("IsAudatex")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsSearchResult() As Boolean
            Get
                Return Me.IsSearchResultField
            End Get
            Set
                If (Me.IsSearchResultField.Equals(value) <> True) Then
                    Me.IsSearchResultField = value
                    Me.RaisePropertyChanged("IsSearchResult")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property JobID() As Integer
            Get
                Return Me.JobIDField
            End Get
            Set
                If (Me.JobIDField.Equals(value) <> True) Then
                    Me.JobIDField = value
                    Me.RaisePropertyChanged("JobID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property JobNo() As String
            Get
                Return Me.JobNoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.JobNoField, value) <> True) Then
                    Me.JobNoField = value
                    Me.RaisePropertyChanged("JobNo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property JobProcessStatus() As String
            Get
                Return Me.JobProcessStatusField
            End Get
            Set
                If (Object.ReferenceEquals(Me.JobProcessStatusField, value) <> True) Then
                    Me.JobProcessStatusField = value
                    Me.RaisePropertyChanged("JobProcessStatus")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LastName() As String
            Get
                Return Me.LastNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LastNameField, value) <> True) Then
                    Me.LastNameField = value
                    Me.RaisePropertyChanged("LastName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Locked() As Boolean
            Get
                Return Me.LockedField
            End Get
            Set
                ' Changing Locked raises its own event and nothing else. The other setters never
                ' read LockedField, so with Locked set to True a write to ClaimNo or Excess is
                ' still stored and reported.
                If (Me.LockedField.Equals(value) <> True) Then
                    Me.LockedField = value
                    Me.RaisePropertyChanged("Locked")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Make() As String
            Get
                Return Me.MakeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MakeField, value) <> True) Then
                    Me.MakeField = value
                    Me.RaisePropertyChanged("Make")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MakeID() As Integer
            Get
                Return Me.MakeIDField
            End Get
            Set
                ' Setting MakeID does not reset ModelID, so the pair changes one property at a
                ' time. Between the two assignments, a listener may read the new MakeID with the
                ' previous ModelID.
                If (Me.MakeIDField.Equals(value) <> True) Then
                    Me.MakeIDField = value
                    Me.RaisePropertyChanged("MakeID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Model() As String
            Get
                Return Me.ModelField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ModelField, value) <> True) Then
                    Me.ModelField = value
                    Me.RaisePropertyChanged("Model")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ModelID() As Integer
            Get
                Return Me.ModelIDField
            End Get
            Set
                If (Me.ModelIDField.Equals(value) <> True) Then
                    Me.ModelIDField = value
                    Me.RaisePropertyChanged("ModelID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Number() As Integer
            Get
                Return Me.NumberField
            End Get
            Set
                If (Me.NumberField.Equals(value) <> True) Then
                    Me.NumberField = value
                    ' The name passed here is "Number", not "QuoteNumber". A listener waiting for
                    ' QuoteNumber is not told when Number changes.
                    Me.RaisePropertyChanged("Number")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OrderNo() As String
            Get
                Return Me.OrderNoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OrderNoField, value) <> True) Then
                    Me.OrderNoField = value
                    Me.RaisePropertyChanged("OrderNo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OwnerContribution() As Decimal
            Get
                Return Me.OwnerContributionField
            End Get
            Set
                ' Decimal.Equals compares the value and ignores scale. Setting 1.00 over a stored
                ' 1.0 counts as no change, so the field keeps 1.0 and no event is raised. The
                ' serialized value therefore keeps the old number of decimal places.
                If (Me.OwnerContributionField.Equals(value) <> True) Then
                    ' Decimal addition is exact for these values: 0.1D + 0.2D equals 0.3D.
                    ' Assigning that sum over a stored 0.3 is therefore no change and raises
                    ' nothing, whereas the same sum assigned to the Double Excess does raise an
                    ' event.
                    Me.OwnerContributionField = value
                    Me.RaisePropertyChanged("OwnerContribution")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PolicyNo() As String
            Get
                Return Me.PolicyNoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PolicyNoField, value) <> True) Then
                    Me.PolicyNoField = value
                    Me.RaisePropertyChanged("PolicyNo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PrivateCreditInvoiceID() As Integer
            Get
                Return Me.PrivateCreditInvoiceIDField
            End Get
            Set
                If (Me.PrivateCreditInvoiceIDField.Equals(value) <> True) Then
                    Me.PrivateCreditInvoiceIDField = value
                    Me.RaisePropertyChanged("PrivateCreditInvoiceID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property QAReference() As String
            Get
                Return Me.QAReferenceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.QAReferenceField, value) <> True) Then
                    Me.QAReferenceField = value
                    Me.RaisePropertyChanged("QAReference")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property QuoteAnalysisDataList() As QuoteAnalysisData()
            Get
                ' The caller receives the stored array, not a copy. Array.Sort or an element
                ' assignment on it changes what this object later serializes for
                ' QuoteAnalysisDataList.
                Return Me.QuoteAnalysisDataListField
            End Get
            Set
                ' Only replacing the whole array is noticed. The getter returns the stored array
                ' itself, so changing an element through it raises nothing. A new array with the
                ' same contents does raise the event.
                If (Object.ReferenceEquals(Me.QuoteAnalysisDataListField, value) <> True) Then
                    ' The caller's array is kept, not copied. Later edits the caller makes to that
                    ' same array change this object's data, and no event is raised for them.
                    Me.QuoteAnalysisDataListField = value
                    Me.RaisePropertyChanged("QuoteAnalysisDataList")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property QuoteBodyID() As Integer
            Get
                Return Me.QuoteBodyIDField
            End Get
            Set
                If (Me.QuoteBodyIDField.Equals(value) <> True) Then
                    Me.QuoteBodyIDField = value
                    Me.RaisePropertyChanged("QuoteBodyID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property QuoteHeaderID() As Integer
            Get
                Return Me.QuoteHeaderIDField
            End Get
            Set
                If (Me.QuoteHeaderIDField.Equals(value) <> True) Then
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
                If (Me.QuoteHeaderSystemIDField.Equals(value) <> True) Then
                    Me.QuoteHeaderSystemIDField = value
                    Me.RaisePropertyChanged("QuoteHeaderSystemID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property QuoteInvoiceDate() As Date
            Get
                Return Me.QuoteInvoiceDateField
            End Get
            Set
                ' Date.MinValue, the unset value, equals a new object's field. Assigning it on a
                ' fresh object raises nothing.
                If (Me.QuoteInvoiceDateField.Equals(value) <> True) Then
                    Me.QuoteInvoiceDateField = value
                    Me.RaisePropertyChanged("QuoteInvoiceDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property QuoteInvoiceNumber() As String
            Get
                Return Me.QuoteInvoiceNumberField
            End Get
            Set
                ' Setting QuoteInvoiceNumber adds nothing to QuoteInvoiceNumberList and no row to
                ' invoiceList. All three are stored and reported apart.
                If (Object.ReferenceEquals(Me.QuoteInvoiceNumberField, value) <> True) Then
                    Me.QuoteInvoiceNumberField = value
                    Me.RaisePropertyChanged("QuoteInvoiceNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property QuoteInvoiceNumberList() As String()
            Get
                Return Me.QuoteInvoiceNumberListField
            End Get
            Set
                ' As with the other array, element edits made through the getter raise nothing. An
                ' empty array assigned over Nothing counts as a change and raises the event.
                If (Object.ReferenceEquals(Me.QuoteInvoiceNumberListField, value) <> True) Then
                    ' The array is stored as given, so it may hold Nothing entries or the same
                    ' number twice. No setter removes duplicates or empty entries.
                    Me.QuoteInvoiceNumberListField = value
                    Me.RaisePropertyChanged("QuoteInvoiceNumberList")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property QuoteNumber() As String
            Get
                Return Me.QuoteNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.QuoteNumberField, value) <> True) Then
                    Me.QuoteNumberField = value
                    Me.RaisePropertyChanged("QuoteNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property QuoteStatus() As String
            Get
                Return Me.QuoteStatusField
            End Get
            Set
                If (Object.ReferenceEquals(Me.QuoteStatusField, value) <> True) Then
                    Me.QuoteStatusField = value
                    Me.RaisePropertyChanged("QuoteStatus")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RateID() As Integer
            Get
                Return Me.RateIDField
            End Get
            Set
                ' RateID is an Integer held on its own. Setting it recomputes nothing, so Excess
                ' and OwnerContribution keep their values.
                If (Me.RateIDField.Equals(value) <> True) Then
                    Me.RateIDField = value
                    Me.RaisePropertyChanged("RateID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RegoNo() As String
            Get
                Return Me.RegoNoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RegoNoField, value) <> True) Then
                    Me.RegoNoField = value
                    Me.RaisePropertyChanged("RegoNo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TagNo() As String
            Get
                Return Me.TagNoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TagNoField, value) <> True) Then
                    Me.TagNoField = value
                    Me.RaisePropertyChanged("TagNo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VIN() As String
            Get
                Return Me.VINField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VINField, value) <> True) Then
                    Me.VINField = value
                    Me.RaisePropertyChanged("VIN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VehicleID() As Integer
            Get
                Return Me.VehicleIDField
            End Get
            Set
                If (Me.VehicleIDField.Equals(value) <> True) Then
                    Me.VehicleIDField = value
                    Me.RaisePropertyChanged("VehicleID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DataContractSerializer writes base-class members first and then these in ordinal
        ''' alphabetical order, since no Order is set. invoiceList starts with a lower-case letter,
        ''' so it comes after VehicleID on the wire. Renaming it to an upper-case start would move
        ''' it and change the element name the service must send.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property invoiceList() As System.Data.DataTable
            Get
                ' The returned DataTable is the stored instance. Rows added through it become part
                ' of what DataContractSerializer later writes for invoiceList.
                Return Me.invoiceListField
            End Get
            Set
                ' Only a different DataTable instance is reported here. Adding, removing or
                ' editing rows in the current table raises nothing from this setter. Such edits
                ' surface only through the table's own row and column events.
                If (Object.ReferenceEquals(Me.invoiceListField, value) <> True) Then
                    ' Assigning a table that another object already holds makes the two share it.
                    ' A row edit through either one is seen by both, and neither object calls
                    ' RaisePropertyChanged for it.
                    Me.invoiceListField = value
                    Me.RaisePropertyChanged("invoiceList")
                End If
            End Set
        End Property
    End Class
    
End Namespace
