' Three data-contract classes carry quote data between this program and a remote quote service.
' QuoteDetail holds one quote's customer, vehicle, assessor, dates, status flags and totals, along
' with arrays of QuoteItemDetail lines and QuoteNotesDetail notes. DataContractSerializer reads
' and writes every DataMember property by its own name within the contract namespace each class
' declares. Elements the classes do not know are kept in ExtensionData, so a read-modify-send
' round trip passes them back unchanged. Each data-member setter stores a new value and raises
' PropertyChanged only when it differs from the current one, so bound views refresh without extra
' events.
Imports System.Runtime.Serialization

Namespace VQSAPI
    
    ''' <summary>
    ''' The quote header type. DebuggerStepThrough makes the debugger step over these accessors.
    ''' Serializable lets binary and SOAP formatters handle the type as well, and DataContract fixes
    ''' the name and namespace the service expects. Changing the Name or Namespace breaks matching
    ''' with the service's messages.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="QuoteDetail", [Namespace]:="http://schemas.datacontract.org/2004/07/ALLALIO.Framework.DataObject.QuoteAPI"),  _
     System.SerializableAttribute()>  _
    Public Class QuoteDetail
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This field backs IExtensibleDataObject. It is marked NonSerialized, so the Serializable
        ''' formatters skip it. Only DataContractSerializer fills and re-emits it, holding any
        ''' elements the service sends that have no matching property here.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a formatter stream that lacks this field still deserialize, leaving
        ''' the default. For a Nullable(Of Date) that default is Nothing, which readers can tell
        ''' apart from a real date, unlike a plain Date.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActualDateInField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' This field is nullable like ActualDateIn. A quote with no recorded actual date out keeps
        ''' HasValue False, not a sentinel date.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActualDateOutField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Address1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Address2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AssessorEmailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AssessorMobileField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AssessorNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AssessorPhoneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BadgeField As String
        
        ''' <summary>
        ''' BuildYearField is held as text, not a number. Nothing here checks its format, and an
        ''' empty or non-numeric value passes through as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BuildYearField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CityField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClaimNumField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColourField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CustomerField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstNumField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstimatorField As String
        
        ''' <summary>
        ''' The expected dates are nullable like the actual ones, so any of the four may be missing
        ''' on its own. Code comparing expected with actual dates has to check HasValue on both
        ''' sides first.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExpectedDateInField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExpectedDateOutField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FaxField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InsurerField As String
        
        ''' <summary>
        ''' Boolean flags cannot be Nothing. A message that omits the element and one that sends
        ''' false both leave this field False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsAuthorizedField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsReadyForPickupField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private JobNumField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private JobTypeField As String
        
        ''' <summary>
        ''' LoanCarField also defaults to False when absent, the same as the other Boolean flags.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LoanCarField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MobileField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ModelField As String
        
        ''' <summary>
        ''' The parts counts are plain Integers that default to 0 when missing. No setter checks
        ''' them, so negative counts, or received above ordered, are stored as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartsOrderedField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartsReceivedField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PhoneHomeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PhoneWorkField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PostCodeField As String
        
        ''' <summary>
        ''' This array is Nothing when the service omits the element, and an empty array when it
        ''' sends an empty list. Callers that loop over it need to handle Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private QuoteItemDetailsField() As QuoteItemDetail
        
        ''' <summary>
        ''' The notes array follows the same rule: Nothing if absent, empty if sent empty.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private QuoteNotesDetailsField() As QuoteNotesDetail
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RegoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SUP9Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StatusField As String
        
        ''' <summary>
        ''' The totals are Doubles, so sums of amounts can carry binary rounding. The setters
        ''' compare with exact Equals, so a total that differs only in its last bit still counts as
        ''' a change.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TotalAmtField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TotalPartsAmtField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TransmissionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VINField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VehicleField As String
        
        ''' <summary>
        ''' Browsable(False) hides this member from property grids. Only the serializer is expected
        ''' to read or write it.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' This setter has no equality check and raises no PropertyChanged, unlike the data
                ' members. Swapping extension data is invisible to listeners.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataMember without a Name serializes under the property name. Without an Order,
        ''' DataContractSerializer writes members alphabetically, which is why the properties run A
        ''' to Z.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ActualDateIn() As System.Nullable(Of Date)
            Get
                Return Me.ActualDateInField
            End Get
            Set
                ' Nullable Equals treats two Nothing values as equal and a value versus Nothing as
                ' different. Setting Nothing twice raises one event at most, while going from a
                ' date to Nothing raises one.
                If (Me.ActualDateInField.Equals(value) <> true) Then
                    Me.ActualDateInField = value
                    Me.RaisePropertyChanged("ActualDateIn")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ActualDateOut() As System.Nullable(Of Date)
            Get
                Return Me.ActualDateOutField
            End Get
            Set
                If (Me.ActualDateOutField.Equals(value) <> true) Then
                    Me.ActualDateOutField = value
                    Me.RaisePropertyChanged("ActualDateOut")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Address1() As String
            Get
                Return Me.Address1Field
            End Get
            Set
                ' Strings are compared by reference here, not by content. Assigning a separate
                ' string instance with the same text, such as "1 Main St" read from a second
                ' response, still replaces the field and raises PropertyChanged. Only the
                ' identical instance, or Nothing onto Nothing, is skipped.
                If (Object.ReferenceEquals(Me.Address1Field, value) <> true) Then
                    Me.Address1Field = value
                    Me.RaisePropertyChanged("Address1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Address2() As String
            Get
                Return Me.Address2Field
            End Get
            Set
                ' This uses the same reference test as Address1, so listeners may receive events
                ' where the text did not actually change.
                If (Object.ReferenceEquals(Me.Address2Field, value) <> true) Then
                    Me.Address2Field = value
                    Me.RaisePropertyChanged("Address2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AssessorEmail() As String
            Get
                Return Me.AssessorEmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AssessorEmailField, value) <> true) Then
                    Me.AssessorEmailField = value
                    Me.RaisePropertyChanged("AssessorEmail")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AssessorMobile() As String
            Get
                Return Me.AssessorMobileField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AssessorMobileField, value) <> true) Then
                    Me.AssessorMobileField = value
                    Me.RaisePropertyChanged("AssessorMobile")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AssessorName() As String
            Get
                Return Me.AssessorNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AssessorNameField, value) <> true) Then
                    Me.AssessorNameField = value
                    Me.RaisePropertyChanged("AssessorName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AssessorPhone() As String
            Get
                Return Me.AssessorPhoneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AssessorPhoneField, value) <> true) Then
                    Me.AssessorPhoneField = value
                    Me.RaisePropertyChanged("AssessorPhone")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Badge() As String
            Get
                Return Me.BadgeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BadgeField, value) <> true) Then
                    Me.BadgeField = value
                    Me.RaisePropertyChanged("Badge")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BuildYear() As String
            Get
                Return Me.BuildYearField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BuildYearField, value) <> true) Then
                    ' Assigning the same year text from a new string instance raises an event even
                    ' though the value looks unchanged.
                    Me.BuildYearField = value
                    Me.RaisePropertyChanged("BuildYear")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property City() As String
            Get
                Return Me.CityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CityField, value) <> true) Then
                    Me.CityField = value
                    Me.RaisePropertyChanged("City")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClaimNum() As String
            Get
                Return Me.ClaimNumField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ClaimNumField, value) <> true) Then
                    Me.ClaimNumField = value
                    Me.RaisePropertyChanged("ClaimNum")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Colour() As String
            Get
                Return Me.ColourField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ColourField, value) <> true) Then
                    Me.ColourField = value
                    Me.RaisePropertyChanged("Colour")
                End If
            End Set
        End Property
        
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Email() As String
            Get
                Return Me.EmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EmailField, value) <> true) Then
                    Me.EmailField = value
                    Me.RaisePropertyChanged("Email")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstNum() As String
            Get
                Return Me.EstNumField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EstNumField, value) <> true) Then
                    ' EstNum is a plain string with no format rule. QuoteNotesDetail has a member
                    ' of the same name, but nothing in these classes links the two values.
                    Me.EstNumField = value
                    Me.RaisePropertyChanged("EstNum")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Estimator() As String
            Get
                Return Me.EstimatorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EstimatorField, value) <> true) Then
                    Me.EstimatorField = value
                    Me.RaisePropertyChanged("Estimator")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ExpectedDateIn() As System.Nullable(Of Date)
            Get
                Return Me.ExpectedDateInField
            End Get
            Set
                If (Me.ExpectedDateInField.Equals(value) <> true) Then
                    Me.ExpectedDateInField = value
                    Me.RaisePropertyChanged("ExpectedDateIn")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ExpectedDateOut() As System.Nullable(Of Date)
            Get
                Return Me.ExpectedDateOutField
            End Get
            Set
                If (Me.ExpectedDateOutField.Equals(value) <> true) Then
                    Me.ExpectedDateOutField = value
                    Me.RaisePropertyChanged("ExpectedDateOut")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Fax() As String
            Get
                Return Me.FaxField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FaxField, value) <> true) Then
                    Me.FaxField = value
                    Me.RaisePropertyChanged("Fax")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Insurer() As String
            Get
                Return Me.InsurerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InsurerField, value) <> true) Then
                    Me.InsurerField = value
                    Me.RaisePropertyChanged("Insurer")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsAuthorized() As Boolean
            Get
                Return Me.IsAuthorizedField
            End Get
            Set
                ' Boolean Equals compares values, so setting IsAuthorized to True twice raises a
                ' single event, on the first change.
                If (Me.IsAuthorizedField.Equals(value) <> true) Then
                    Me.IsAuthorizedField = value
                    Me.RaisePropertyChanged("IsAuthorized")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsReadyForPickup() As Boolean
            Get
                Return Me.IsReadyForPickupField
            End Get
            Set
                If (Me.IsReadyForPickupField.Equals(value) <> true) Then
                    Me.IsReadyForPickupField = value
                    Me.RaisePropertyChanged("IsReadyForPickup")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property JobNum() As String
            Get
                Return Me.JobNumField
            End Get
            Set
                If (Object.ReferenceEquals(Me.JobNumField, value) <> true) Then
                    Me.JobNumField = value
                    Me.RaisePropertyChanged("JobNum")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property JobType() As String
            Get
                Return Me.JobTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.JobTypeField, value) <> true) Then
                    Me.JobTypeField = value
                    Me.RaisePropertyChanged("JobType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LoanCar() As Boolean
            Get
                Return Me.LoanCarField
            End Get
            Set
                ' This follows the same value test as the other flags. Only a real True/False
                ' switch notifies.
                If (Me.LoanCarField.Equals(value) <> true) Then
                    Me.LoanCarField = value
                    Me.RaisePropertyChanged("LoanCar")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Mobile() As String
            Get
                Return Me.MobileField
            End Get
            Set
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
        Public Property PartsOrdered() As Integer
            Get
                Return Me.PartsOrderedField
            End Get
            Set
                ' Integer Equals compares values. For example, going from 3 to 3 raises nothing,
                ' and going from 3 to 4 raises one PropertyChanged("PartsOrdered").
                If (Me.PartsOrderedField.Equals(value) <> true) Then
                    Me.PartsOrderedField = value
                    Me.RaisePropertyChanged("PartsOrdered")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PartsReceived() As Integer
            Get
                Return Me.PartsReceivedField
            End Get
            Set
                If (Me.PartsReceivedField.Equals(value) <> true) Then
                    Me.PartsReceivedField = value
                    Me.RaisePropertyChanged("PartsReceived")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PhoneHome() As String
            Get
                Return Me.PhoneHomeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PhoneHomeField, value) <> true) Then
                    Me.PhoneHomeField = value
                    Me.RaisePropertyChanged("PhoneHome")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PhoneWork() As String
            Get
                Return Me.PhoneWorkField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PhoneWorkField, value) <> true) Then
                    Me.PhoneWorkField = value
                    Me.RaisePropertyChanged("PhoneWork")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PostCode() As String
            Get
                Return Me.PostCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PostCodeField, value) <> true) Then
                    Me.PostCodeField = value
                    Me.RaisePropertyChanged("PostCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property QuoteItemDetails() As QuoteItemDetail()
            Get
                Return Me.QuoteItemDetailsField
            End Get
            Set
                ' For arrays, the check is on reference. Replacing a single element inside the
                ' current array raises no event, while assigning a new array, even one with
                ' identical contents, does.
                If (Object.ReferenceEquals(Me.QuoteItemDetailsField, value) <> true) Then
                    Me.QuoteItemDetailsField = value
                    Me.RaisePropertyChanged("QuoteItemDetails")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property QuoteNotesDetails() As QuoteNotesDetail()
            Get
                Return Me.QuoteNotesDetailsField
            End Get
            Set
                ' The notes array follows the same rule: in-place edits of elements are not
                ' reported, only swapping the whole array is.
                If (Object.ReferenceEquals(Me.QuoteNotesDetailsField, value) <> true) Then
                    Me.QuoteNotesDetailsField = value
                    Me.RaisePropertyChanged("QuoteNotesDetails")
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
        Public Property SUP9() As String
            Get
                Return Me.SUP9Field
            End Get
            Set
                ' The value is stored and reported by reference like the other strings. Its
                ' content is not checked.
                If (Object.ReferenceEquals(Me.SUP9Field, value) <> true) Then
                    Me.SUP9Field = value
                    Me.RaisePropertyChanged("SUP9")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property State() As String
            Get
                Return Me.StateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StateField, value) <> true) Then
                    Me.StateField = value
                    Me.RaisePropertyChanged("State")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StatusField, value) <> true) Then
                    Me.StatusField = value
                    Me.RaisePropertyChanged("Status")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TotalAmt() As Double
            Get
                Return Me.TotalAmtField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN and 0.0 as equal to -0.0. A repeated
                ' NaN or a sign-only flip of zero raises no event.
                If (Me.TotalAmtField.Equals(value) <> true) Then
                    Me.TotalAmtField = value
                    Me.RaisePropertyChanged("TotalAmt")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TotalPartsAmt() As Double
            Get
                Return Me.TotalPartsAmtField
            End Get
            Set
                ' TotalPartsAmt is set independently of TotalAmt. Nothing here keeps it at or
                ' below the overall total, or derives it from the item amounts.
                If (Me.TotalPartsAmtField.Equals(value) <> true) Then
                    Me.TotalPartsAmtField = value
                    Me.RaisePropertyChanged("TotalPartsAmt")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Transmission() As String
            Get
                Return Me.TransmissionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TransmissionField, value) <> true) Then
                    Me.TransmissionField = value
                    Me.RaisePropertyChanged("Transmission")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VIN() As String
            Get
                Return Me.VINField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VINField, value) <> true) Then
                    Me.VINField = value
                    Me.RaisePropertyChanged("VIN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Vehicle() As String
            Get
                Return Me.VehicleField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VehicleField, value) <> true) Then
                    Me.VehicleField = value
                    Me.RaisePropertyChanged("Vehicle")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers run synchronously on whatever thread calls the setter. A UI bound to a quote
        ''' that is filled from a background response must marshal that thread itself.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every data-member setter funnels through here after storing the new value, so handlers
        ''' already see the updated property. The name passed must match the property exactly, or
        ''' bindings keyed on it will not refresh.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' In Visual Basic, RaiseEvent does nothing when no handler is attached, so setters are
            ' safe to call before anyone subscribes.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' This is one line of a quote: an amount, an hours figure and a task code. QuoteDetail holds
    ''' these in its QuoteItemDetails array, and the item type works on its own with the same
    ''' serialization and change-notification pattern.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="QuoteItemDetail", [Namespace]:="http://schemas.datacontract.org/2004/07/ALLALIO.Framework.DataObject.QuoteAPI"),  _
     System.SerializableAttribute()>  _
    Public Class QuoteItemDetail
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' As in QuoteDetail, this holds elements the item contract does not define. It is excluded
        ''' from formatter serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Amount and Hours are Doubles that default to 0 when absent. Nothing here computes Amount
        ''' from Hours or checks either for sign.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AmountField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HoursField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TaskCodeField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Amount() As Double
            Get
                Return Me.AmountField
            End Get
            Set
                ' Value equality applies, so writing the same amount again is silent, while any
                ' bit-level difference notifies.
                If (Me.AmountField.Equals(value) <> true) Then
                    Me.AmountField = value
                    Me.RaisePropertyChanged("Amount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Hours() As Double
            Get
                Return Me.HoursField
            End Get
            Set
                ' Hours uses the same Double.Equals test. A NaN written over NaN raises nothing.
                If (Me.HoursField.Equals(value) <> true) Then
                    Me.HoursField = value
                    Me.RaisePropertyChanged("Hours")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TaskCode() As String
            Get
                Return Me.TaskCodeField
            End Get
            Set
                ' TaskCode is compared by reference, so an equal-text but distinct string still
                ' raises a change.
                If (Object.ReferenceEquals(Me.TaskCodeField, value) <> true) Then
                    Me.TaskCodeField = value
                    Me.RaisePropertyChanged("TaskCode")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This is separate from QuoteDetail's notifier. Subscribing to a quote does not deliver
        ''' events from its items; each item needs its own handler.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' This is a dated note carrying a category, an array of detail lines and an estimate number.
    ''' QuoteDetail keeps these in QuoteNotesDetails, and the note type follows the same contract
    ''' and notification pattern as the other two.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="QuoteNotesDetail", [Namespace]:="http://schemas.datacontract.org/2004/07/ALLALIO.Framework.DataObject.QuoteAPI"),  _
     System.SerializableAttribute()>  _
    Public Class QuoteNotesDetail
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CategoryField As String
        
        ''' <summary>
        ''' Created is a plain Date, not a nullable one. A note whose message lacks it gets the
        ''' default Date value, which callers cannot tell apart from a real timestamp without
        ''' checking for it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreatedField As Date
        
        ''' <summary>
        ''' Details holds multiple text lines per note. It is Nothing when absent, and the lines are
        ''' kept in the order received.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DetailsField() As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstNumField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Category() As String
            Get
                Return Me.CategoryField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CategoryField, value) <> true) Then
                    Me.CategoryField = value
                    Me.RaisePropertyChanged("Category")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Created() As Date
            Get
                Return Me.CreatedField
            End Get
            Set
                ' Date Equals compares ticks only and ignores Kind. The same tick count tagged Utc
                ' and Local counts as equal, and no event is raised.
                If (Me.CreatedField.Equals(value) <> true) Then
                    Me.CreatedField = value
                    Me.RaisePropertyChanged("Created")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Details() As String()
            Get
                Return Me.DetailsField
            End Get
            Set
                ' As with the other arrays, editing one string in Details in place goes
                ' unreported, and only assigning a new array notifies.
                If (Object.ReferenceEquals(Me.DetailsField, value) <> true) Then
                    Me.DetailsField = value
                    Me.RaisePropertyChanged("Details")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstNum() As String
            Get
                Return Me.EstNumField
            End Get
            Set
                ' This is compared by reference like every string member here, so repeated
                ' assignment from a freshly parsed value notifies each time.
                If (Object.ReferenceEquals(Me.EstNumField, value) <> true) Then
                    Me.EstNumField = value
                    Me.RaisePropertyChanged("EstNum")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This raises events for this note only. Listeners on the parent quote hear nothing when a
        ''' note's fields change.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
