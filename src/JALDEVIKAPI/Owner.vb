' Holds an owner's contact details as six string properties. Each property passes straight through
' to a private backing field, so XmlSerializer can write and read them as elements in the
' namespace set by XmlTypeAttribute.
Namespace JALDEVIKAPI
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),   _
 System.SerializableAttribute(),   _
 System.Diagnostics.DebuggerStepThroughAttribute(),   _
 System.ComponentModel.DesignerCategoryAttribute("code"),   _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class Owner
	
	''' <summary>
	''' Fields start as Nothing and are never validated or trimmed. Any property reads back Nothing
	''' when its element was absent from the XML that was read.
	''' </summary>
	Private ownerNameField As String
	
	Private ownerAddressField As String
	
	Private ownerMobileField As String
	
	Private ownerFaxField As String
	
	Private ownerPhoneField As String
	
	Private ownerEmailField As String
	
	Public Property OwnerName() As String
		Get
			Return Me.ownerNameField
		End Get
		Set
			Me.ownerNameField = value
		End Set
	End Property
	
	Public Property OwnerAddress() As String
		Get
			Return Me.ownerAddressField
		End Get
		Set
			Me.ownerAddressField = value
		End Set
	End Property
	
	Public Property OwnerMobile() As String
		Get
			Return Me.ownerMobileField
		End Get
		Set
			Me.ownerMobileField = value
		End Set
	End Property
	
	Public Property OwnerFax() As String
		Get
			Return Me.ownerFaxField
		End Get
		Set
			Me.ownerFaxField = value
		End Set
	End Property
	
	Public Property OwnerPhone() As String
		Get
			Return Me.ownerPhoneField
		End Get
		Set
			Me.ownerPhoneField = value
		End Set
	End Property
	
	Public Property OwnerEmail() As String
		Get
			Return Me.ownerEmailField
		End Get
		Set
			Me.ownerEmailField = value
		End Set
	End Property
End Class
End Namespace
