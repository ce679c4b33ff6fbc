' Defines the shared base data contract for service objects, carrying audit state: active and
' deleted flags, creator and updater ids and names, and creation and update times. Each property
' setter stores a new value and raises PropertyChanged only when the value differs from the stored
' one, so bound views refresh only on real changes. ExtensionData keeps members the contract does
' not declare, so they survive a read-then-write round trip. The KnownType list lets the data
' contract serializer read and write the listed derived types wherever this base type is declared.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VQSAPI
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ALLALIODataObject", [Namespace]:="http://schemas.datacontract.org/2004/07/ALLALIO.Framework"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(CreditInvoiceData)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(CreditInvoiceItemData)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(CreditInvoiceItemTaxData)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(QuoteAnalysisData)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(QuoteDetailEx)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(UserSessionData))>  _
    Public Class ALLALIODataObject
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The extension data is excluded from formatter-based serialization under
        ''' SerializableAttribute; the data contract serializer reaches it through the ExtensionData
        ''' property instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets formatter-based deserialization accept a payload without this field;
        ''' the field then keeps its default, False here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreatedByField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreatedByUserField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreatedOnField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DeletedField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UpdatedByField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UpdatedByUserField As String
        
        ''' <summary>
        ''' When absent from a payload, this keeps Date.MinValue, the default for Date, rather than
        ''' any real time.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UpdatedOnField As Date
        
        '''<remarks/>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Returns Nothing until the serializer has stored unknown members while reading.
                Return Me.extensionDataField
            End Get
            Set
                ' The serializer sets this while reading; writing it back out re-emits those
                ' unknown members unchanged.
                Me.extensionDataField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Active() As Boolean
            Get
                Return Me.ActiveField
            End Get
            Set
                ' Value comparison: setting Active to True when it is already True skips both the
                ' store and the event.
                If (Me.ActiveField.Equals(value) <> True) Then
                    Me.ActiveField = value
                    ' The event fires after the field is updated, so a handler that reads Active
                    ' sees the new value.
                    Me.RaisePropertyChanged("Active")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreatedBy() As Integer
            Get
                Return Me.CreatedByField
            End Get
            Set
                ' Integer equality; assigning the same id again raises no notification.
                If (Me.CreatedByField.Equals(value) <> True) Then
                    Me.CreatedByField = value
                    Me.RaisePropertyChanged("CreatedBy")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreatedByUser() As String
            Get
                Return Me.CreatedByUserField
            End Get
            Set
                ' This compares references, not text: two separate string instances holding the
                ' same characters still fall through and raise the event, while Nothing replacing
                ' Nothing returns early.
                If (CObj(Me.CreatedByUserField) Is CObj(value)) Then
                    Return
                End If
                Me.CreatedByUserField = value
                ' The name passed must match the property name exactly, or bound listeners will
                ' not match it to this property.
                Me.RaisePropertyChanged("CreatedByUser")
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreatedOn() As Date
            Get
                Return Me.CreatedOnField
            End Get
            Set
                ' Date.Equals compares ticks only, so a value that differs only in its Kind is
                ' treated as unchanged and raises no event.
                If (Me.CreatedOnField.Equals(value) <> True) Then
                    Me.CreatedOnField = value
                    Me.RaisePropertyChanged("CreatedOn")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Deleted() As Boolean
            Get
                Return Me.DeletedField
            End Get
            Set
                If (Me.DeletedField.Equals(value) <> True) Then
                    Me.DeletedField = value
                    Me.RaisePropertyChanged("Deleted")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UpdatedBy() As Integer
            Get
                Return Me.UpdatedByField
            End Get
            Set
                ' Same change check as CreatedBy, applied to the updater id.
                If (Me.UpdatedByField.Equals(value) <> True) Then
                    Me.UpdatedByField = value
                    Me.RaisePropertyChanged("UpdatedBy")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UpdatedByUser() As String
            Get
                Return Me.UpdatedByUserField
            End Get
            Set
                ' Reference comparison as in CreatedByUser: equal text in a different string
                ' instance still counts as a change.
                If (CObj(Me.UpdatedByUserField) Is CObj(value)) Then
                    Return
                End If
                Me.UpdatedByUserField = value
                Me.RaisePropertyChanged("UpdatedByUser")
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UpdatedOn() As Date
            Get
                Return Me.UpdatedOnField
            End Get
            Set
                ' Tick-only comparison as in CreatedOn; a value differing only in Kind is not
                ' stored.
                If (Me.UpdatedOnField.Equals(value) <> True) Then
                    Me.UpdatedOnField = value
                    Me.RaisePropertyChanged("UpdatedOn")
                End If
            End Set
        End Property
        
        '''<remarks/>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so that derived data types can raise notifications for their own properties
        ''' through the same event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so setters work on objects with
            ' no subscribers.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
